' Exposes the fields of one Regie order header (RegieDaten and SonstigeDaten) as bindable
' properties, raising PropertyChanged on each write. It also loads related tables, addresses and
' the heating label by AuftragNr, then caches them for later reads. AuftragStatus decides which
' document number counts as the display key, which print form number applies and which number
' setters take effect. Each setter of a status-specific number also announces AnzeigeSonstKey so
' bound views re-read the derived key. Option Compare Text makes every string = and <> in this
' file case-insensitive, including the HKZ and manufacturer checks in the Mareon validation.
Option Compare Text
Imports System.ComponentModel
Imports Quatero.Basis.evrovanKleinTeil
Imports Quatero.Basis.DataSets.tblKleinteil_OÜ_Link
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.evrovanProjektauftrag.tblKleinteilKopf
Imports Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteil_Projekt_Verrechnung
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteil_Rundungstabelle
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteil_SonstDaten
Imports Quatero.Regieauftrag.Datenzugriff.tblKT_ABA_Attachments
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteil_Adr
Imports Quatero.Regieauftrag.Datenzugriff.KT_ABA_Online_Stunden
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteil_Heatinglabel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Artikel.Daten
Imports Quatero.Regieauftrag.Datenzugriff.tblExAusgabeTableAdapters
Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.evrovanProjektauftrag.HeizungsLabel
Imports Quatero.Basis.Allgemein
Imports Quatero.Basis.Datenbank.SqlConnect
Imports Quatero.Basis.Datentypen.UtilString

Partial Public Class clsRegieauftrag
    Implements INotifyPropertyChanged, IProjektRegieVorgang, IZUGFeRDErzeugung, ICheckAufFremdUpdate,
        Quatero.Basis.Interfaces.IZUGFeRD_DateianhangVerarbeitung


    Public ReadOnly Property RegieDaten As clsKleinteilKopfEntity
        Get
            Return objRegieDaten
        End Get
    End Property
    ''' <summary>
    ''' Stored inverted: the record keeps whether the order number goes below, so True here writes
    ''' False to Vor_BestellNrUnter and reads negate it back.
    ''' </summary>
    Public Property BestellNrDrucken As Boolean
        Get
            Return Not RegieDaten.Vor_BestellNrUnter
        End Get
        Set(value As Boolean)
            RegieDaten.Vor_BestellNrUnter = Not value
            PropertyChanged("BestellNrDrucken")
        End Set
    End Property

    Public Property DrucktexteLKZ As String
        Get
            Return "SDE"
        End Get
        Set(value As String)
            PropertyChanged("DrucktexteLKZ")
        End Set
    End Property


#Region "Daten"

    ''' <summary>
    ''' Maps each known status to a fixed form number; any status not listed, such as a value
    ''' outside the enum, falls back to 20, the same number as RegieAngebot.
    ''' </summary>
    Public ReadOnly Property AuftragStatus_DruckFormNummer As TypAuftragStatus
        Get
            Select Case AuftragStatus
                Case TypAuftragStatus.RegieAngebot
                    Return 20
                Case TypAuftragStatus.RegieArbeitsauftrag
                    Return 140
                Case TypAuftragStatus.RegieAuftrag
                    Return 40
                Case TypAuftragStatus.RegieGutschrift
                    Return 80
                Case TypAuftragStatus.RegieLieferschein
                    Return 50
                Case TypAuftragStatus.RegieRechnung
                    Return 100
                Case TypAuftragStatus.RegieSammelrechnung
                    Return 110
                Case TypAuftragStatus.RegieWartungsauftrag
                    Return 150
                Case TypAuftragStatus.RegieWartungsrechnung
                    Return 120
                Case Else
                    Return 20
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Reads the raw Art column, but writes go through the typed AuftragStatus property, so any
    ''' logic in that setter also runs for interface callers.
    ''' </summary>
    Private Property IProjektRegieVorgang_AuftragStatus As Integer Implements IProjektRegieVorgang.AuftragStatus
        Get
            Return RegieDaten.Art
        End Get
        Set(value As Integer)
            AuftragStatus = CType(value, TypAuftragStatus)
        End Set
    End Property

    Public ReadOnly Property AuftragStatusText As String
        Get
            Dim strText As String
            Try
                ' Choose is 1-based, so the status value plus one picks the entry: value 0 gives
                ' "Angebot" and value 8 gives "Auftrag". If the call throws, the numeric status is
                ' returned as text instead.
                strText = CStr(Choose(AuftragStatus + 1, "Angebot", "Rechnung", "Lieferschein", "Sammelrechnung", "Gutschrift", "Arbeitsauftrag", "Wartungsauftrag", "Wartungsrechnung", "Auftrag"))
            Catch ex As Exception
                strText = CStr(CInt(AuftragStatus))
            End Try
            Return strText
        End Get
    End Property

    ''' <summary>
    ''' Returns the delivery note number only while the order is a Lieferschein; for any other
    ''' status it reads as an empty string.
    ''' </summary>
    Public Property AktLieferscheinNr As String
        Get
            If AuftragStatus = TypAuftragStatus.RegieLieferschein Then
                Return RegieDaten.LieferscheinNummer
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            ' For other statuses the value is discarded but the change is still announced. On a
            ' Lieferschein the value is also passed to SonstKey, which raises its own
            ' notification.
            If AuftragStatus = TypAuftragStatus.RegieLieferschein Then
                RegieDaten.LieferscheinNummer = value
                SonstKey = value
            End If
            PropertyChanged("AktLieferscheinNr")
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as AktLieferscheinNr, but keyed to RegieGutschrift and the credit note number.
    ''' </summary>
    Public Property AktGutschriftNr As String
        Get
            If AuftragStatus = TypAuftragStatus.RegieGutschrift Then
                Return RegieDaten.GutschriftsNummer
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            If AuftragStatus = TypAuftragStatus.RegieGutschrift Then
                RegieDaten.GutschriftsNummer = value
                SonstKey = value
            End If
            PropertyChanged("AktGutschriftNr")
        End Set
    End Property

    Public Function AbschlagsrechnungAnlegen(RechnungNr As String) As Boolean
        '    'Screen bzw. alle betroffenen Properties aktualisieren:
        PropertyChanged("ListeABRechnungen")
        Return False
    End Function

    Public Function LieferscheinAnlegen(LieferscheinNr As String) As Boolean
        '    'Screen bzw. alle betroffenen Properties aktualisieren:
        PropertyChanged("ListeLieferscheine")
        Return False
    End Function
    Public Function GutschriftAnlegen(LieferscheinNr As String) As Boolean
        '    'Screen bzw. alle betroffenen Properties aktualisieren:
        PropertyChanged("ListeGutschriften")
        Return False
    End Function

    ''' <summary>
    ''' AnzeigeSonstKey is derived from whichever number matches the current status, so every number
    ''' setter calls this to make bindings re-read it.
    ''' </summary>
    Private Sub UpdateAnzeigeSonstKey()
        PropertyChanged("AnzeigeSonstKey")
    End Sub

    Public Property ArbeitsauftragNr As String
        Get
            Return RegieDaten.ArbeitsAuftragsNummer
        End Get
        Set(value As String)
            RegieDaten.ArbeitsAuftragsNummer = value
            PropertyChanged("ArbeitsauftragNr")
            UpdateAnzeigeSonstKey()
        End Set
    End Property

    Public Property WartungsauftragNr As String
        Get
            Return RegieDaten.WartungsAuftragsNummer
        End Get
        Set(value As String)
            RegieDaten.WartungsAuftragsNummer = value
            PropertyChanged("WartungsauftragNr")
            UpdateAnzeigeSonstKey()
        End Set
    End Property

    Public Overridable Property RechnungNr As String
        Get
            Return RegieDaten.RechnungNummer
        End Get
        Set(value As String)
            RegieDaten.RechnungNummer = value
            PropertyChanged("RechnungNr")
            UpdateAnzeigeSonstKey()
        End Set
    End Property
    Public Property RechnungsDatum As Date?
        Get
            Return RegieDaten.RechnungsDatum
        End Get
        Set(value As Date?)
            RegieDaten.RechnungsDatum = value
            PropertyChanged("RechnungsDatum")
        End Set
    End Property

    Public Property Lieferdatum As Date?
        Get
            Return RegieDaten.Lieferdatum
        End Get
        Set(value As Date?)
            RegieDaten.Lieferdatum = value
            PropertyChanged("Lieferdatum")
        End Set
    End Property
    Public Property Leistungsdatum As Date?
        Get
            Return RegieDaten.LeistungsDatum
        End Get
        Set(value As Date?)
            RegieDaten.LeistungsDatum = value
            PropertyChanged("Leistungsdatum")
        End Set
    End Property

    ''' <summary>
    ''' Kept in the separate SonstigeDaten record, not in RegieDaten, unlike the start date
    ''' Leistungsdatum.
    ''' </summary>
    Public Property BisLeistungsdatum As Date?
        Get
            Return SonstigeDaten.BisLeistungsdatum
        End Get
        Set(value As Date?)
            SonstigeDaten.BisLeistungsdatum = value
            PropertyChanged("BisLeistungsdatum")
        End Set
    End Property

    Public ReadOnly Property LeistungszeitraumDefiniert() As Boolean
        Get
            Dim datVon As Date? = Leistungsdatum
            Dim datBis As Date? = BisLeistungsdatum
            ' The year-1900 value serves as the empty marker elsewhere in this class, so a date
            ' equal to it counts as unset. For example, Leistungsdatum Nothing and
            ' BisLeistungsdatum set to a later real date yields True.
            Return (datVon.HasValue AndAlso datVon > #1/1/1900#) OrElse (datBis.HasValue AndAlso datBis > #1/1/1900#)
        End Get
    End Property


    Public Property Beschreibung_Leistungszeitraum As String
        Get
            Return SonstigeDaten.BeschreibungLeistungszeitraum
        End Get
        Set(value As String)
            SonstigeDaten.BeschreibungLeistungszeitraum = value
            PropertyChanged("Beschreibung_Leistungszeitraum")
        End Set
    End Property

    Public Property Auftrag_GedrucktAm As Date?
        Get
            Return RegieDaten.AuftragGedrucktAm
        End Get
        Set(value As Date?)
            RegieDaten.AuftragGedrucktAm = value
            PropertyChanged("Auftrag_GedrucktAm")
        End Set
    End Property
    Public Property Angebot_GedrucktAm As Date?
        Get
            Return RegieDaten.AG_GedrucktAm
        End Get
        Set(value As Date?)
            RegieDaten.AG_GedrucktAm = value
            PropertyChanged("Angebot_GedrucktAm")
        End Set
    End Property


    Public Property LieferscheinNr As String
        Get
            Return RegieDaten.LieferscheinNummer
        End Get
        Set(value As String)
            RegieDaten.LieferscheinNummer = value
            PropertyChanged("LieferscheinNr")
            UpdateAnzeigeSonstKey()
        End Set
    End Property
    Public Property Lieferschein_GedrucktAm As Date?
        Get
            Return RegieDaten.LS_GedrucktAm
        End Get
        Set(value As Date?)
            RegieDaten.LS_GedrucktAm = value
            PropertyChanged("Lieferschein_GedrucktAm")
        End Set
    End Property
    Public Overridable Property GutschriftNr As String
        Get
            Return RegieDaten.GutschriftsNummer
        End Get
        Set(value As String)
            RegieDaten.GutschriftsNummer = value
            PropertyChanged("GutschriftNr")
            UpdateAnzeigeSonstKey()
        End Set
    End Property
    Public Property Gutschrift_GedrucktAm As Date?
        Get
            Return RegieDaten.GutschriftGedrucktAm
        End Get
        Set(value As Date?)
            RegieDaten.GutschriftGedrucktAm = value
            PropertyChanged("Gutschrift_GedrucktAm")
        End Set
    End Property

    Public Property Rechnung_GedrucktAm As Date?
        Get
            Return RegieDaten.RG_GedrucktAm
        End Get
        Set(value As Date?)
            ' Nothing is never stored; it is replaced by the year-1900 marker, so after clearing,
            ' the getter returns that marker date rather than Nothing.
            If value IsNot Nothing Then
                RegieDaten.RG_GedrucktAm = value
            Else
                RegieDaten.RG_GedrucktAm = #1/1/1900#
            End If
            PropertyChanged("Rechnung_GedrucktAm")
        End Set
    End Property

    Public Property Arbeitsauftrag_GedrucktAm As Date?
        Get
            Dim d As Date?
            d = RegieDaten.ArbeitsAuftragGedrucktAm
            Return d
        End Get
        Set(value As Date?)
            ' Same null handling as Rechnung_GedrucktAm: clearing writes the year-1900 marker.
            If value IsNot Nothing Then
                RegieDaten.ArbeitsAuftragGedrucktAm = value
            Else
                RegieDaten.ArbeitsAuftragGedrucktAm = #1/1/1900#
            End If
            PropertyChanged("Arbeitsauftrag_GedrucktAm")
        End Set
    End Property

    ''' <summary>
    ''' Builds a numeric input mask from OZMASKE: each character becomes "#", and a "." is inserted
    ''' whenever the character changes. For example, "112233" traces to "#", "##", "##.#", "##.##",
    ''' "##.##.#" and finally "##.##.##".
    ''' </summary>
    Public Property OZMASKEWPFFormat As String
        Get
            Dim ZeichenNeu As String
            Dim StrLast As String = ""
            'Wahlfrei
            If OZMaskeWahlfrei() Then
                Return ""
            End If
            ZeichenNeu = Microsoft.VisualBasic.Left(OZMASKE, 1)
            ' Assigning to the property name inside its own getter sets the return value, so the
            ' loop below builds the result in place and no explicit Return is needed.
            OZMaskeWpfFormat = ""

            For i = 1 To Len(OZMASKE)
                ' Comparison is case-insensitive under Option Compare Text, so "a" followed by "A"
                ' stays in the same block.
                If Mid(OZMASKE, i, 1) <> ZeichenNeu And Mid(OZMASKE, i, 1) <> "" Then  'Anderes Zeichen: Neuer Block
                    OZMaskeWpfFormat = OZMaskeWpfFormat & "."
                    ZeichenNeu = Mid(OZMASKE, i, 1)
                End If
                OZMaskeWpfFormat = OZMaskeWpfFormat & "#"
            Next i

        End Get
        Set(value As String)
            PropertyChanged("OZMASKEWPFFormat")
        End Set
    End Property

    Public Property AngebotNr As String
        Get
            Return RegieDaten.AngebotsNummer
        End Get
        Set(value As String)
            RegieDaten.AngebotsNummer = value
            PropertyChanged("AngebotNr")
            UpdateAnzeigeSonstKey()
        End Set
    End Property

    Public Property AuftragsNummer As String
        Get
            Return RegieDaten.AuftragsNummer
        End Get
        Set(value As String)
            RegieDaten.AuftragsNummer = value
            PropertyChanged("AuftragsNummer")
            UpdateAnzeigeSonstKey()
        End Set
    End Property

    ''' <summary>
    ''' Direct access to the cached header table; the setter replaces it without raising a change
    ''' notification.
    ''' </summary>
    Public Property GetDataset As tblKleinteilKopf.KleinteilKopfDataTable
        Get
            Return objAuftragDT
        End Get
        Set(value As tblKleinteilKopf.KleinteilKopfDataTable)
            objAuftragDT = value
        End Set
    End Property
    Public ReadOnly Property Kleinteil_Projekt_VerrechnungRow As tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungRow
        Get
            ' Debug.Print is compiled only into debug builds.
            Debug.Print(" GET Kleinteil_Projekt_VerrechnungRow As tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungRow")
            ' Loaded once and cached. If no row exists for AuftragNr, the field stays Nothing and
            ' every later read queries the database again.
            If objTable_KleinteilVerrechnet Is Nothing Then
                Using objDaten1 = New tblKleinteil_Projekt_VerrechnungTableAdapters.Kleinteil_Projekt_VerrechnungTableAdapter
                    Dim dt = objDaten1.GetDataByKopfNummer(AuftragNr)
                    If dt.Count > 0 Then
                        objTable_KleinteilVerrechnet = dt.First
                    End If
                End Using
            End If
            Return objTable_KleinteilVerrechnet
        End Get
    End Property

    Public Property TableKleinteil_SonstDaten As tblKleinteil_SonstDaten.Kleinteil_SonstDatenDataTable
        Get
            ' Lazy cache keyed by AuftragNr; assigning Nothing through the setter forces a fresh
            ' load on the next read.
            If objTableKleinteil_SonstDaten Is Nothing Then
                Using objDaten2 = New tblKleinteil_SonstDatenTableAdapters.Kleinteil_SonstDatenTableAdapter
                    objTableKleinteil_SonstDaten = objDaten2.GetDataByAuftragNr(AuftragNr)
                End Using
            End If
            Return objTableKleinteil_SonstDaten
        End Get
        Set(value As tblKleinteil_SonstDaten.Kleinteil_SonstDatenDataTable)
            objTableKleinteil_SonstDaten = value
        End Set
    End Property

    Public Property TableKleinteil_Adr As tblKleinteil_Adr.Kleinteil_AdrDataTable
        Get
            If objTableKleinteil_Adr Is Nothing Then
                Using objDaten4 = New tblKleinteil_AdrTableAdapters.Kleinteil_AdrTableAdapter
                    ' Loads the address rows for this order with status argument 0, then caches
                    ' them like the other related tables.
                    objTableKleinteil_Adr = objDaten4.GetDataByKopfNummer_AuftragStatus(AuftragNr, 0)
                End Using
            End If
            Return objTableKleinteil_Adr
        End Get
        Set(value As tblKleinteil_Adr.Kleinteil_AdrDataTable)
            objTableKleinteil_Adr = value
        End Set
    End Property

    Public Property TableKleinteil_Rundungstabelle As tblKleinteil_Rundungstabelle.Kleinteil_RundungstabelleDataTable
        Get
            If objTableKleinteil_Rundungstabelle Is Nothing Then
                Using objDaten5 = New tblKleinteil_RundungstabelleTableAdapters.Kleinteil_RundungstabelleTableAdapter
                    objTableKleinteil_Rundungstabelle = objDaten5.GetDataBy_VorgangNr(AuftragNr)
                End Using
            End If
            Return objTableKleinteil_Rundungstabelle
        End Get
        Set(value As tblKleinteil_Rundungstabelle.Kleinteil_RundungstabelleDataTable)
            objTableKleinteil_Rundungstabelle = value
        End Set
    End Property

    Public Property TableKleinteil_OÜ_Link As Kleinteil_OÜ_LinkDataTable
        Get
            ' Same lazy load-once pattern, queried by the order's number as RegieNummer.
            If objTableKleinteil_OÜ_Link Is Nothing Then
                Using objDaten3 = New Quatero.Basis.DataSets.tblKleinteil_OÜ_LinkTableAdapters.Kleinteil_OÜ_LinkTableAdapter
                    objTableKleinteil_OÜ_Link = objDaten3.GetDataBy_RegieNummer(AuftragNr)
                End Using
            End If
            Return objTableKleinteil_OÜ_Link
        End Get
        Set(value As Kleinteil_OÜ_LinkDataTable)
            objTableKleinteil_OÜ_Link = value
        End Set
    End Property

    Public Property TableABA_OnlineStunden As KT_ABA_Online_StundenDataTable
        Get
            ' Unlike the cached tables, this reloads from the database on every read, so a table
            ' assigned through the setter is replaced on the next get.
            Using objDaten1 = New KT_ABA_Online_StundenTableAdapters.KT_ABA_Online_StundenTableAdapter
                objTableABA_OnlineStunden = objDaten1.GetDataByKopfNummer(AuftragNr)
            End Using
            Return objTableABA_OnlineStunden
        End Get
        Set(value As KT_ABA_Online_StundenDataTable)
            objTableABA_OnlineStunden = value
        End Set
    End Property

    Public ReadOnly Property TableABA_Attachments As KT_ABA_AttachmentsDataTable
        Get
            ' Also reloads on every read, and calls GetData without passing AuftragNr, so the
            ' result is not filtered by this order.
            Using objDaten1 = New tblKT_ABA_AttachmentsTableAdapters.KT_ABA_AttachmentsTableAdapter
                objTableABA_Attachments = objDaten1.GetData
            End Using
            Return objTableABA_Attachments
        End Get
    End Property

    Public Property AnlageDatum As Date
        Get

            Dim dat As Date
            ' A null ErfassungsDatum reads as the year-1900 marker, so callers always get a Date
            ' and never Nothing.
            If RegieDaten.Row.IsErfassungsDatumNull Then
                dat = #1/1/1900#
            Else
                dat = objRegieDaten.ErfassungsDatum
            End If
            Return dat
        End Get
        Set(value As Date)
            objRegieDaten.ErfassungsDatum = value
            PropertyChanged("AnlageDatum")
        End Set
    End Property

    ''' <summary>
    ''' Returns the number that identifies the document in its current status. Both RegieRechnung
    ''' and RegieWartungsrechnung use RechnungNummer. Statuses without a case, such as
    ''' RegieSammelrechnung, read as an empty string.
    ''' </summary>
    Public Overridable Property AnzeigeSonstKey As String

        Get
            Select Case AuftragStatus
                Case TypAuftragStatus.RegieAngebot
                    Return RegieDaten.AngebotsNummer.ToString
                Case TypAuftragStatus.RegieArbeitsauftrag
                    Return RegieDaten.ArbeitsAuftragsNummer.ToString
                Case TypAuftragStatus.RegieAuftrag
                    Return RegieDaten.AuftragsNummer.ToString
                Case TypAuftragStatus.RegieRechnung
                    Return RegieDaten.RechnungNummer.ToString
                Case TypAuftragStatus.RegieGutschrift
                    Return RegieDaten.GutschriftsNummer.ToString
                Case TypAuftragStatus.RegieLieferschein
                    Return RegieDaten.LieferscheinNummer.ToString
                Case TypAuftragStatus.RegieWartungsauftrag
                    Return RegieDaten.WartungsAuftragsNummer.ToString
                Case TypAuftragStatus.RegieWartungsrechnung
                    Return RegieDaten.RechnungNummer.ToString
            End Select
            ' Reached only when no case matched.
            Return ""
        End Get
        Set(value As String)
            ' Writes mirror the getter's mapping, so a value written under one status lands in
            ' that status's number field. For an unlisted status the value is dropped, but the
            ' change is still announced.
            Select Case AuftragStatus
                Case TypAuftragStatus.RegieAngebot
                    RegieDaten.AngebotsNummer = value
                Case TypAuftragStatus.RegieArbeitsauftrag
                    RegieDaten.ArbeitsAuftragsNummer = value
                Case TypAuftragStatus.RegieAuftrag
                    RegieDaten.AuftragsNummer = value
                Case TypAuftragStatus.RegieRechnung
                    RegieDaten.RechnungNummer = value
                Case TypAuftragStatus.RegieGutschrift
                    RegieDaten.GutschriftsNummer = value
                Case TypAuftragStatus.RegieLieferschein
                    RegieDaten.LieferscheinNummer = value
                Case TypAuftragStatus.RegieWartungsauftrag
                    RegieDaten.WartungsAuftragsNummer = value
                Case TypAuftragStatus.RegieWartungsrechnung
                    RegieDaten.RechnungNummer = value
            End Select
            PropertyChanged("AnzeigeSonstKey")
        End Set
    End Property

    ''' <summary>
    ''' Reads always come from AnzeigeSonstKey, so they follow the status-specific number. A written
    ''' value is kept in strSonstKey and announced, while reads keep going through AnzeigeSonstKey.
    ''' </summary>
    Public Property SonstKey As String Implements IProjektRegieVorgang.SonstKey
        Get
            Return AnzeigeSonstKey
        End Get
        Set(value As String)
            strSonstKey = value
            PropertyChanged("SonstKey")
        End Set
    End Property
#End Region

#Region "Mareon"

    ''' <summary>
    ''' Starts from True and only tightens. No check runs unless the global Mareon2 interface is
    ''' enabled and the order's Mareon type is "HE". Article data is looked up in the Artikel table
    ''' by HKZ and BestellNr, with single quotes doubled so the values stay inside the SQL string
    ''' literals.
    ''' </summary>
    Public Function MareonArtikelZugelassen(HKZ As String, Bestellnr As String, Artikel_Mareon_HKZ As String) As Boolean
        ' Assigning to the function name sets its return value, which the branches below overwrite
        ' and which is finally returned.
        MareonArtikelZugelassen = True
        If GlobaleVorgaben.Regie_Mareon2Schnittstelle = True Then
            Dim Mareon_EP As String
            Dim Mareon_Matchcode As String
            Dim Mareon_SubUnr As String
            Dim Mareon_Hersteller As String
            Mareon_EP = RegieDaten.Mareon_EPSchlüssel
            Mareon_SubUnr = RegieDaten.Mareon_SubUNR
            'Es kann nur validiert werden, wenn es an einen zentralen Hersteller angehängt ist
            If RegieDaten.Mareon_AuftragsTyp = "HE" Then


                ' First path: the sub-contractor may read all catalogs, or no EP key is set. Here
                ' the HKZ must equal the article's Mareon HKZ, and the article's manufacturer must
                ' be either address 1's number or the real sub-UNR.
                If AlleMareonArtikelZugelassen() OrElse RegieDaten.Mareon_EPSchlüssel.Trim = "" Then
                    If HKZ <> Artikel_Mareon_HKZ Then
                        MareonArtikelZugelassen = False
                    Else
                        ' Adresse1 may be loaded lazily by this comparison if it was not read
                        ' before.
                        Mareon_Hersteller = NZ(SqlConnect.DLookUp("HerstellerNr", "Artikel",
                                                               "HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(Bestellnr, "'", "''") & "'"), "")
                        ' Or, not OrElse, so both sides are evaluated; the comparison is textual
                        ' and case-insensitive.
                        If CStr(Adresse1.Nummer) = Mareon_Hersteller Or RegieDaten.Mareon_RealSubUNR = Mareon_Hersteller Then
                            MareonArtikelZugelassen = True
                        Else
                            MareonArtikelZugelassen = False
                        End If
                    End If
                Else
                    ' Second path: the EP key must equal the article's Matchcode and the HKZ must
                    ' match. For example, EP key "X1", Matchcode "X1", equal HKZ and an empty
                    ' sub-UNR stays True.
                    Mareon_Hersteller = NZ(SqlConnect.DLookUp("HerstellerNr", "Artikel",
                                                   "HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(Bestellnr, "'", "''") & "'"), "")
                    Mareon_Matchcode = NZ(SqlConnect.DLookUp("Matchcode", "Artikel",
                                                   "HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(Bestellnr, "'", "''") & "'"), "")
                    'Matchcode muss stimmen
                    If NZ(Mareon_EP, "") <> NZ(Mareon_Matchcode, "") Then
                        MareonArtikelZugelassen = False
                    Else
                        If HKZ <> Artikel_Mareon_HKZ Then
                            MareonArtikelZugelassen = False
                        End If

                    End If
                    ' An additional restriction applied after the Matchcode check: when a sub-UNR
                    ' is set, it must equal the article's manufacturer after trimming both sides,
                    ' otherwise the result is False even if the checks above passed.
                    If Mareon_SubUnr <> "" Then
                        If Trim(Mareon_SubUnr) <> Trim(Mareon_Hersteller) Then
                            MareonArtikelZugelassen = False
                        End If
                    End If
                End If
            End If
        End If
        Return MareonArtikelZugelassen
    End Function

    ''' <summary>
    ''' Looks up whether the real sub-UNR may read all catalogs. When several list entries share
    ''' that SubUNR, the one with the highest ID wins, and no entry means False.
    ''' </summary>
    Public Function AlleMareonArtikelZugelassen() As Boolean
        Dim RealUnr = RegieDaten.Mareon_RealSubUNR
        ' Single quotes in the sub-UNR are doubled so the value cannot end the SQL literal early.
        Dim ds = SqlConnect.OpenDataset("SELECT [AlleFPAKatalogeLesen] FROM [Mareon_UnternehmensListe] WHERE [SubUNR]='" & Replace(RealUnr, "'", "''") & "' ORDER BY ID DESC")
        Dim dt = ds.Tables(0)
        If dt.Rows.Count = 0 Then
            Return False
        End If
        ' CBool of the first row's column; a DBNull value here would make the conversion throw
        ' rather than return False.
        Return CBool(dt.Rows(0)("AlleFPAKatalogeLesen"))
    End Function
#End Region

#Region "Adresse 1 - 4"
    ''' <summary>
    ''' Label text shown for an address slot, e.g. 2 gives "Adresse 2".
    ''' </summary>
    Private Function GetAdrLabel(AdrNr As Integer) As String
        Return "Adresse " & AdrNr
    End Function

    ''' <summary>
    ''' Created on first read via LoadAdresse, linked back to this order and labelled, so callers
    ''' never receive Nothing from the getter.
    ''' </summary>
    Public Property Adresse1 As clsRegieAdresse
        Get
            If objAdresse1 Is Nothing Then
                objAdresse1 = LoadAdresse(1)
                objAdresse1.Regieauftrag = Me
                objAdresse1.AdrArtBezeichnung = GetAdrLabel(1)
            End If
            Return objAdresse1
        End Get
        Set(value As clsRegieAdresse)
            objAdresse1 = value
            ' A replacement address gets its label here but not the back-reference to this order
            ' that the lazy load sets. Assigning Nothing is allowed and makes the next read load
            ' again.
            If objAdresse1 IsNot Nothing Then
                objAdresse1.AdrArtBezeichnung = GetAdrLabel(1)
            End If
            PropertyChanged("Adresse1")
        End Set
    End Property

    ''' <summary>
    ''' Not lazily loaded: this returns Nothing until an address is assigned. Adresse3 behaves the
    ''' same way.
    ''' </summary>
    Public Property Adresse2 As clsRegieAdresse
        Get
            Return objAdresse2
        End Get
        Set(value As clsRegieAdresse)
            objAdresse2 = value
            If objAdresse2 IsNot Nothing Then
                objAdresse2.AdrArtBezeichnung = GetAdrLabel(2)
            End If
            PropertyChanged("Adresse2")
        End Set
    End Property

    Public Property Adresse3 As clsRegieAdresse
        Get
            Return objAdresse3
        End Get
        Set(value As clsRegieAdresse)
            objAdresse3 = value
            If objAdresse3 IsNot Nothing Then
                objAdresse3.AdrArtBezeichnung = GetAdrLabel(3)
            End If
            PropertyChanged("Adresse3")
        End Set
    End Property

    ''' <summary>
    ''' Lazily created on first read, like Adresse1, linked back to this order and labelled "Adresse
    ''' 4".
    ''' </summary>
    Public Property Adresse4 As clsRegieAdresse
        Get
            If objAdresse4 Is Nothing Then
                objAdresse4 = LoadAdresse(1)
                objAdresse4.Regieauftrag = Me
                objAdresse4.AdrArtBezeichnung = GetAdrLabel(4)
            End If
            Return objAdresse4
        End Get
        Set(value As clsRegieAdresse)
            objAdresse4 = value
            If objAdresse4 IsNot Nothing Then
                objAdresse4.AdrArtBezeichnung = GetAdrLabel(4)
            End If
            PropertyChanged("Adresse4")
        End Set
    End Property
#End Region

#Region "Heatinglabel"
    ''' <summary>
    ''' Filled by SaveChangesHeatinglabel only when a new label row must be inserted, and reused for
    ''' later inserts.
    ''' </summary>
    Public Property HeatinglabelDataTable As Kleinteil_HeatinglabelDataTable

    ''' <summary>
    ''' Writes the heating label entity to the database in one of three ways. It inserts a row when
    ''' data was chosen and no row exists yet, updates an existing row that changed, and deletes the
    ''' row when no data is chosen any more. Unchanged rows cause no database call.
    ''' </summary>
    Public Sub SaveChangesHeatinglabel()
        ' Nothing to save if Heatinglabel was never read, because that getter is what creates the
        ' entity.
        If objHeatinglabel Is Nothing Then Exit Sub
        Using tbl As New tblKleinteil_HeatinglabelTableAdapters.Kleinteil_HeatinglabelTableAdapter
            If objHeatinglabel.DatenGewählt Then 'Nur wenn was interessantes in allen Feldern steht
                ' No row yet: the table is loaded once, then a new row is built from the entity's
                ' current field values and attached to the entity, so later saves take the update
                ' path.
                If objHeatinglabel.Row Is Nothing Then

                    If HeatinglabelDataTable Is Nothing Then
                        HeatinglabelDataTable = tbl.GetDataByNummer(AuftragNr)
                    End If

                    objHeatinglabel.Row = HeatinglabelDataTable.AddKleinteil_HeatinglabelRow(AuftragNr,
                                                                                             objHeatinglabel.Anlagenfunktion,
                                                                                             objHeatinglabel.Anlagentyp,
                                                                                             objHeatinglabel.Lastprofil,
                                                                                             objHeatinglabel.Einbausituation,
                                                                                             objHeatinglabel.Solarverwendung,
                                                                                             objHeatinglabel.LieferantVerbundanlage)
                    ' Updating the whole table also sends any other pending changes held in
                    ' HeatinglabelDataTable.
                    tbl.Update(HeatinglabelDataTable)

                ElseIf objHeatinglabel.Row.RowState <> System.Data.DataRowState.Unchanged Then
                    ' Only modified rows are written; an Unchanged row skips the round trip.
                    tbl.Update(objHeatinglabel.Row)
                End If
            Else
                ' Data was cleared. The row is marked deleted and the delete is sent, then the
                ' entity is detached so a later selection inserts a fresh row instead of reusing
                ' the deleted one.
                If objHeatinglabel.Row IsNot Nothing Then
                    objHeatinglabel.Row.Delete()
                    tbl.Update(objHeatinglabel.Row)
                    objHeatinglabel.Row = Nothing
                End If
            End If

        End Using
    End Sub

    ''' <summary>
    ''' Loaded once per order instance by AuftragNr. The entity wraps the first matching row, or no
    ''' row when none exists, and SaveChangesHeatinglabel later decides whether to insert, update or
    ''' delete.
    ''' </summary>
    Public ReadOnly Property Heatinglabel As clsKleinteil_HeatinglabelEntity
        Get
            If objHeatinglabel Is Nothing Then
                Dim tbl As New Kleinteil_HeatinglabelDataTable
                tbl = New tblKleinteil_HeatinglabelTableAdapters.Kleinteil_HeatinglabelTableAdapter().GetDataByNummer(AuftragNr)
                ' Only the first row is used if several exist for the same number.
                If tbl.Rows.Count > 0 Then
                    objHeatinglabel = New clsKleinteil_HeatinglabelEntity(Me, tbl.Rows(0))
                Else
                    objHeatinglabel = New clsKleinteil_HeatinglabelEntity(Me, Nothing)
                End If
            End If
            Return objHeatinglabel
        End Get
    End Property

#End Region

#Region "Eigenschaften"
    ''' <summary>
    ''' Stored in the InterneInfo column of the header record.
    ''' </summary>
    Public Property Projektbezeichnung As String
        Get
            Return RegieDaten.InterneInfo.ToString
        End Get
        Set(value As String)
            RegieDaten.InterneInfo = value
            PropertyChanged("Projektbezeichnung")
        End Set
    End Property

    Public Property Zahlziel As Integer
        Get
            Return RegieDaten.ZahlungZiel
        End Get
        Set(value As Integer)
            RegieDaten.ZahlungZiel = value
            PropertyChanged("Zahlziel")
        End Set
    End Property
    ''' <summary>
    ''' Accessed through the typed Row rather than the entity wrapper, as is SkontozielZuMonatsende.
    ''' </summary>
    Public Property ZahlzielZuMonatsende As Boolean
        Get
            Return RegieDaten.Row.ZahlzielZuMonatsEnde
        End Get
        Set(value As Boolean)
            RegieDaten.Row.ZahlzielZuMonatsEnde = value
            PropertyChanged("ZahlzielZuMonatsende")
        End Set
    End Property

    Public Property Skontoziel As Int16
        Get
            Return RegieDaten.SkontoZiel
        End Get
        Set(value As Int16)
            RegieDaten.SkontoZiel = value
            PropertyChanged("Skontoziel")
        End Set
    End Property

    ''' <summary>
    ''' Counterpart of ZahlzielZuMonatsende for the discount period, Skontoziel.
    ''' </summary>
    Public Property SkontozielZuMonatsende As Boolean
        Get
            Return RegieDaten.Row.SkontoZielZuMonatsEnde
        End Get
        Set(value As Boolean)
            RegieDaten.Row.SkontoZielZuMonatsEnde = value
            PropertyChanged("SkontozielZuMonatsende")
        End Set
    End Property
#End Region
End Class
