' Exposes the order header fields (clerk, salesperson, site manager, calculation settings,
' currencies, VAT mode, numbering mask) as change-notifying properties backed by the AuftragDaten
' row. When the global per-status clerk setting is on, the clerk name and address number are
' stored per document status instead. They go either on the current offer, partial invoice, credit
' note or delivery note object, or in the order's miscellaneous data through
' GetSonstDatenRow/SetSonstDaten and evrovanProjektauftragSonstigeDaten. Selected clerk rows, the
' project currency code, address labels and the order address table are cached in fields on first
' read. Option Compare Text makes every string equality test here case-insensitive.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.DataSets.tblAdressen
Imports Quatero.Basis.DataSets.tblAdressenTableAdapters
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.WPF
Imports Quatero.Adressen.Allgemein
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftragTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_AdrTableAdapters

Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements IProjektRegieVorgang, Druckengine.Interfaces.IZUGFeRDErzeugung, IZUGFeRD_DateianhangVerarbeitung

    ''' <summary>
    ''' Clerk name. With AUFTR_SachbearbProStatus on, it is routed by the status that
    ''' GetStatusFürUnterpos maps AuftragStatus to; otherwise it lives only in AuftragDaten.
    ''' </summary>
    Property Sachbearbeiter() As String Implements IProjektRegieVorgang.Sachbearbeiter
        Set(ByVal Value As String)
            If GlobaleVorgaben.AUFTR_SachbearbProStatus Then
                ' In each branch the header copy is cut to 30 characters with Left. A 40-character
                ' name is stored whole on the sub-document but only its first 30 characters reach
                ' AuftragDaten. If the current sub-document object is Nothing, nothing is written
                ' for that status.
                Select Case evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus)
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                        If Not (AktAngebot Is Nothing) Then
                            AktAngebot.Sachbearbeiter = Value
                            AuftragDaten.Sachbearbeiter = Left(Value, 30)
                        End If
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung
                        Dim strSchlussRechnung As String = ""
                        ' The raw AuftragStatus is checked again here, so a final invoice gets a
                        ' clerk entry under its own status key, separate from the order
                        ' confirmation entry.
                        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
                            ' Saved through AuftragSaveSonstigeDaten with the SQL connection from
                            ' Datenbank.SqlConnect, not through SetSonstDaten as the
                            ' address-number properties below do.
                            evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(Datenbank.SqlConnect.GetSqlCon(), AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, Value, "", evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung, False)
                        Else
                            evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(Datenbank.SqlConnect.GetSqlCon(), AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, Value, "", evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, False)
                        End If
                        AuftragDaten.Sachbearbeiter = Left(Value, 30)
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                        If Not (AktABRechnung Is Nothing) Then
                            AktABRechnung.Sachbearbeiter = Value
                            AuftragDaten.Sachbearbeiter = Left(Value, 30)
                        End If
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                        If Not (AktGutschrift Is Nothing) Then
                            AktGutschrift.Sachbearbeiter = Value
                            AuftragDaten.Sachbearbeiter = Left(Value, 30)
                        End If
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                        If Not (AktLieferschein Is Nothing) Then
                            AktLieferschein.Sachbearbeiter = Value
                            AuftragDaten.Sachbearbeiter = Left(Value, 30)
                        End If
                End Select
            Else
                AuftragDaten.Sachbearbeiter = Left(Value, 30)
            End If
            ' Raised on every path, including when no sub-document existed and nothing was stored.
            PropertyChanged("Sachbearbeiter")
        End Set
        Get
            ' Mirrors the setter's routing. A missing sub-document yields an empty string, and any
            ' mapped status without a Case falls through to the header value at the end.
            If GlobaleVorgaben.AUFTR_SachbearbProStatus Then
                Select Case evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus)
                    Case CInt(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot)
                        If Not AktAngebot Is Nothing Then
                            Return AktAngebot.Sachbearbeiter
                        Else
                            Return ""
                        End If

                    ' For this mapped status, the raw AuftragStatus picks between the
                    ' final-invoice and the order-confirmation clerk properties defined below.
                    Case CInt(evrovanProjektauftrag.TypAuftragStatus.StatusStunden)
                        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
                            Return SachbearbeiterStatusSchlussrechnung
                        Else
                            Return SachbearbeiterStatusAuftrag
                        End If
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                        If Not AktABRechnung Is Nothing Then
                            Return AktABRechnung.Sachbearbeiter
                        Else
                            Return ""
                        End If
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                        If Not AktGutschrift Is Nothing Then
                            Return AktGutschrift.Sachbearbeiter
                        Else
                            Return ""
                        End If
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                        If Not AktLieferschein Is Nothing Then
                            Return AktLieferschein.Sachbearbeiter
                        Else
                            Return ""
                        End If
                End Select
            End If
            Return AuftragDaten.Sachbearbeiter
        End Get
    End Property
    Property Verkaeufer As String Implements IProjektRegieVorgang.Verkaeufer
        Set(ByVal Value As String)
            AuftragDaten.Verkäufer = Value
            PropertyChanged("Verkaeufer")
        End Set
        Get
            Return AuftragDaten.Verkäufer
        End Get
    End Property
    Property Bauleiter As String Implements IProjektRegieVorgang.Bauleiter
        Set(ByVal Value As String)
            AuftragDaten.Bauleiter = Value
            PropertyChanged("Bauleiter")
        End Set
        Get
            Return AuftragDaten.Bauleiter
        End Get
    End Property
    ''' <summary>
    ''' Clerk for the order confirmation status, loaded through AuftragLoadSonstigeDaten on every
    ''' read with no caching. Returns an empty string when the load reports failure. With per-status
    ''' clerks off, it is simply the header value.
    ''' </summary>
    Public ReadOnly Property SachbearbeiterStatusAuftrag As String
        Get
            If GlobaleVorgaben.AUFTR_SachbearbProStatus Then
                Dim strWert As String = ""
                If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, strWert, "", evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", False, False) Then
                    Return strWert
                Else
                    Return ""
                End If
            Else
                Return AuftragDaten.Sachbearbeiter
            End If
        End Get
    End Property
    ''' <summary>
    ''' Unlike SachbearbeiterStatusAuftrag, this reads the entry through GetSonstDatenRow under the
    ''' final-invoice status; a missing row gives an empty string.
    ''' </summary>
    Public ReadOnly Property SachbearbeiterStatusSchlussrechnung As String
        Get
            If GlobaleVorgaben.AUFTR_SachbearbProStatus Then
                Dim objRow As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = GetSonstDatenRow(evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter)
                If Not objRow Is Nothing Then
                    Return objRow.Wert
                Else
                    Return ""
                End If
            Else
                Return AuftragDaten.Sachbearbeiter
            End If
        End Get
    End Property
    Overridable Property KalkulationArt As String Implements IProjektRegieVorgang.KalkulationArt
        Set(ByVal Value As String)
            AuftragDaten.KalkulationArt = Value
            PropertyChanged("KalkulationArt")
        End Set
        Get
            Return AuftragDaten.KalkulationArt.ToString
        End Get
    End Property
    ''' <summary>
    ''' Because of Option Compare Text, "listenpreise" or "LISTENPREISE" also match.
    ''' </summary>
    Function KalkulationArt_Listenpreise() As Boolean
        Return KalkulationArt = "Listenpreise"
    End Function
    ''' <summary>
    ''' Compared against the spelling "Zuschlagsgruppen" (with the s); case is ignored.
    ''' </summary>
    Function KalkulationArt_Zuschlaggruppen() As Boolean
        Return KalkulationArt = "Zuschlagsgruppen"
    End Function
    Public Property Kalkulation() As Double
        Get
            Return AuftragDaten.Kalkulation
        End Get
        Set(ByVal Value As Double)
            AuftragDaten.Kalkulation = Value
            PropertyChanged("Kalkulation")
        End Set
    End Property

    Property StartOZ() As String Implements IProjektRegieVorgang.StartOZ
        Set(ByVal Value As String)
            ' Dots are removed before trimming and storing, so " 01.02. " is stored as "0102".
            AuftragDaten.StartOZ = Replace(Value, ".", "").Trim
            PropertyChanged("StartOZ")
        End Set
        Get
            Return AuftragDaten.StartOZ.ToString
        End Get
    End Property
    ''' <summary>
    ''' Clerk address number kept as text in the miscellaneous data. With per-status clerks on, it
    ''' is stored under the current AuftragStatus; otherwise it is stored under status 0, shared by
    ''' all statuses. A missing row gives 0.
    ''' </summary>
    Overridable Property AdrNrSachbearbeiter() As Integer
        Get
            Dim intSachbearbNummer As Integer
            Dim objRow As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow
            If ProjektRegieVorgaben.AUFTR_SachbearbProStatus Then
                objRow = GetSonstDatenRow(AuftragStatus, , evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter)
            Else
                objRow = GetSonstDatenRow(0, , evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter)
            End If

            If objRow Is Nothing Then Return 0
            Try
                ' CInt throws on text that is not a number, e.g. "abc", and the Catch turns that
                ' into 0.
                intSachbearbNummer = CInt(objRow.Wert)
            Catch ex As Exception
                intSachbearbNummer = 0
            End Try
            Return intSachbearbNummer
        End Get
        Set(ByVal Value As Integer)
            ' Reads the current value first and writes only on a difference, so repeated
            ' assignment of the same number adds no write; the notification is still raised.
            If AdrNrSachbearbeiter <> Value Then
                If ProjektRegieVorgaben.AUFTR_SachbearbProStatus Then
                    SetSonstDaten(AuftragStatus, , evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter, Value.ToString)
                Else
                    SetSonstDaten(0, , evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter, Value.ToString)
                End If
            End If
            PropertyChanged("AdrNrSachbearbeiter")
        End Set
    End Property
    ''' <summary>
    ''' Final-invoice clerk number. With per-status clerks off, both getter and setter use the
    ''' shared status-0 entry, so this property and AdrNrSachbearbeiter then read and write the same
    ''' value.
    ''' </summary>
    Overridable Property AdrNrSachbearbeiterSchlussrech() As Integer
        Get
            If ProjektRegieVorgaben.AUFTR_SachbearbProStatus Then
                Dim objRow As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow
                objRow = GetSonstDatenRow(evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung, , evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter)
                If objRow Is Nothing Then Return 0
                Try
                    Return CInt(objRow.Wert)
                Catch ex As Exception
                    Return 0
                End Try
            Else
                Return AdrNrSachbearbeiter
            End If
        End Get
        Set(ByVal Value As Integer)
            If AdrNrSachbearbeiterSchlussrech <> Value Then
                If ProjektRegieVorgaben.AUFTR_SachbearbProStatus Then
                    SetSonstDaten(evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung, , evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter, Value.ToString)
                Else
                    SetSonstDaten(0, , evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter, Value.ToString)
                End If
            End If
            PropertyChanged("AdrNrSachbearbeiterSchlussrech")
        End Set
    End Property
    ''' <summary>
    ''' Address row of the selected clerk. It is resolved only for the order confirmation and final
    ''' invoice statuses; any other status, or an address number of 0 or below, returns Nothing.
    ''' </summary>
    Property AuswahlSachbearbeiter() As AdressenRow
        Get
            If AdrNrSachbearbeiter > 0 Then
                If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Then
                    If objAuswahlSachbearbeiterAB Is Nothing Then
                        ' Looks up address group 4 by number and caches the row only when exactly
                        ' one row matches. Zero or several matches leave the cache empty, so the
                        ' query runs again on the next read.
                        Using DASachbearb As New AdressenTableAdapter
                            Dim DTSachbearb As AdressenDataTable = DASachbearb.GetDataByGruppe_Nummer(4, AdrNrSachbearbeiter)
                            If DTSachbearb.Rows.Count = 1 Then
                                objAuswahlSachbearbeiterAB = DTSachbearb.Rows(0)
                            End If
                        End Using
                    End If
                    Return objAuswahlSachbearbeiterAB
                ElseIf AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
                    If objAuswahlSachbearbeiterSR Is Nothing Then
                        Using DASachbearb As New AdressenTableAdapter
                            Dim DTSachbearb As AdressenDataTable = DASachbearb.GetDataByGruppe_Nummer(4, AdrNrSachbearbeiter)
                            If DTSachbearb.Rows.Count = 1 Then
                                objAuswahlSachbearbeiterSR = DTSachbearb.Rows(0)
                            End If
                        End Using
                    End If
                    Return objAuswahlSachbearbeiterSR
                End If
            End If
            Return Nothing
        End Get
        Set(ByVal Value As AdressenRow)

            ' Sets both the clerk name, through Sachbearbeiter with its 30-character header rule,
            ' and the address number. Assigning Nothing sets only the number to 0 and leaves the
            ' name as it was. For all other statuses the value is ignored.
            If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
                objAuswahlSachbearbeiterSR = Value
                If Not objAuswahlSachbearbeiterSR Is Nothing Then
                    Sachbearbeiter = objAuswahlSachbearbeiterSR.SuchName
                    AdrNrSachbearbeiter = objAuswahlSachbearbeiterSR.Nummer
                Else
                    AdrNrSachbearbeiter = 0
                End If
            ElseIf AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Then
                objAuswahlSachbearbeiterAB = Value
                If Not objAuswahlSachbearbeiterAB Is Nothing Then
                    Sachbearbeiter() = objAuswahlSachbearbeiterAB.SuchName
                    AdrNrSachbearbeiter = objAuswahlSachbearbeiterAB.Nummer
                Else
                    AdrNrSachbearbeiter() = 0
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shares the objAuswahlSachbearbeiterSR cache with AuswahlSachbearbeiter, so whichever
    ''' property fills it first decides the row both return. It does not check the status or skip
    ''' number 0 before querying.
    ''' </summary>
    ReadOnly Property AuswahlSachbearbeiterSR() As AdressenRow
        Get
            If objAuswahlSachbearbeiterSR Is Nothing Then
                Using DASachbearb As New AdressenTableAdapter
                    Dim DTSachbearb As AdressenDataTable = DASachbearb.GetDataByGruppe_Nummer(4, AdrNrSachbearbeiterSchlussrech)
                    If DTSachbearb.Rows.Count = 1 Then
                        objAuswahlSachbearbeiterSR = DTSachbearb.Rows(0)
                    End If
                End Using
            End If
            Return objAuswahlSachbearbeiterSR
        End Get
    End Property

    Public Property Druckwaehrung() As Byte
        Get
            Return AuftragDaten.Druckwährung
        End Get
        Set(ByVal Value As Byte)
            ' Setting the print currency also reads FaktorEUR for that currency id from Währungen
            ' into Wechselkurs, which raises its own notification. If no row matches, the previous
            ' rate stays.
            AuftragDaten.Druckwährung = Value
            Dim rsdata As DataSet = Datenbank.SqlConnect.OpenDataset("SELECT FaktorEUR FROM Währungen WHERE WKZID=" & Value)
            If rsdata.Tables(0).Rows.Count > 0 Then
                Wechselkurs = rsdata.Tables(0).Rows(0).Item("FaktorEUR")
            End If
            PropertyChanged("Druckwaehrung")
        End Set
    End Property
    Public ReadOnly Property Projektwaehrung As Byte
        Get
            Return AuftragDaten.Hauswährung
        End Get
    End Property
    Public ReadOnly Property ProjektwaehrungText As String
        Get
            ' The code is cached only once a row was found, so an unknown currency id queries
            ' again on every read. The Hauswaehrung setter in this file does not clear the cache.
            If strProjektwaehrungText = "" Then
                Dim rsdata As DataSet = Datenbank.SqlConnect.OpenDataset("SELECT WKZ FROM Währungen WHERE WKZID=" & Projektwaehrung)
                If rsdata.Tables(0).Rows.Count > 0 Then
                    strProjektwaehrungText = rsdata.Tables(0).Rows(0).Item("WKZ")
                End If
            End If
            Return strProjektwaehrungText
        End Get
    End Property

    Public Property Wechselkurs() As Double
        Get
            Return AuftragDaten.Wechselkurs

        End Get
        Set(ByVal Value As Double)
            AuftragDaten.Wechselkurs = Value
            PropertyChanged("Wechselkurs")
        End Set
    End Property

    Public Property UST() As Double
        Get
            Return AuftragDaten.UST
        End Get
        Set(ByVal Value As Double)
            AuftragDaten.UST = Value
            PropertyChanged("UST")
            ' Also copies the rate into the first entry of MWSTSaetze whose ID is 1. If no entry
            ' has ID 1, only the header changes.
            Dim pos As clsProjektMWSTSatz
            For Each pos In MWSTSaetze
                If pos.ID = 1 Then
                    pos.MWSTSatzProzent = Value
                    Exit For
                End If
            Next
        End Set
    End Property


    ''' <summary>
    '''  Mehrwertsteuersatz:
    ''' 0=Mehrwertsteuer
    ''' 2=inkl. MwSt.
    ''' 3=Ohne Mehrwertsteuer
    ''' 4=Paragraph13
    ''' </summary>
    Public Overridable Property MWST() As Integer
        Get
            Return AuftragDaten.MwSt
        End Get
        Set(ByVal Value As Integer)
            ' After storing the mode, modes 0, 2 and 4 replace a zero UST with
            ' App.Globals.MwstVollSatz; mode 3 leaves UST alone. For example, MWST = 4 with UST 0
            ' sets UST to the full rate, and through the UST setter that also updates MWSTSaetze
            ' entry 1.
            AuftragDaten.MwSt = Value
            PropertyChanged("MWST")
            ' Bound views re-read the ZUGFeRD VAT hint whenever the mode changes.
            PropertyChanged("ZUGFeRD_MWSTInfo")
            If (RechnungParagraph13 OrElse RechnungMitMehrwertsteuer OrElse RechnungInclMehrwertsteuer) AndAlso UST = 0 Then
                UST = App.Globals.MwstVollSatz
            End If

        End Set
    End Property
    ''' <summary>
    ''' Builds a warning text for ZUGFeRD output. A credit-note recipient without a VAT id is
    ''' reported only when the order's first address also has none, and the check stops at the first
    ''' such credit note. A missing own VAT id is appended after ", ", so both cases give "USt-IdNr
    ''' des Gutschriftempfängers fehlt, Eigene Steuernummer fehlt".
    ''' </summary>
    Public ReadOnly Property ZUGFeRD_MWSTInfo As String
        Get
            Dim strInfoMWST As String = ""
            If Adresse1.UStIdent = "" AndAlso ListeGutschriften.Count > 0 Then
                ' Errors while walking the credit notes are caught, leaving the text as built so
                ' far.
                Try
                    Dim gut As clsGutschriftModel
                    For Each gut In ListeGutschriften
                        If gut.Adresse1.UStIdent = "" Then
                            strInfoMWST = "USt-IdNr des Gutschriftempfängers fehlt"
                            Exit For
                        End If
                    Next
                Catch ex As Exception
                End Try
            End If
            If Firmendaten.UStIdNr = "" Then
                If strInfoMWST <> "" Then
                    strInfoMWST &= ", "
                End If
                strInfoMWST &= "Eigene Steuernummer fehlt"
            End If
            Return strInfoMWST
        End Get
    End Property

    ''' <summary>
    ''' These four flags each map one MWST code to a Boolean. Each setter ignores Value and always
    ''' writes its code, so assigning False still switches the mode.
    ''' </summary>
    Public Property RechnungMitMehrwertsteuer() As Boolean
        Get
            Return MWST() = 0
        End Get
        Set(ByVal Value As Boolean)
            MWST() = 0
        End Set
    End Property
    Public Property RechnungOhneMehrwertsteuer() As Boolean
        Get
            Return MWST() = 3
        End Get
        Set(ByVal Value As Boolean)
            MWST() = 3
        End Set
    End Property
    Public Property RechnungParagraph13() As Boolean
        Get
            Return MWST() = 4
        End Get
        Set(ByVal Value As Boolean)
            MWST() = 4
        End Set
    End Property
    Public Property RechnungInclMehrwertsteuer() As Boolean
        Get
            Return MWST() = 2
        End Get
        Set(ByVal Value As Boolean)
            MWST() = 2
        End Set
    End Property
    Public Property WechselkursPJWaehrung() As Double
        Get
            Return AuftragDaten.WechselkursPJWährung
        End Get
        Set(ByVal Value As Double)
            AuftragDaten.WechselkursPJWährung = Value
            PropertyChanged("WechselkursPJWaehrung")
        End Set
    End Property
    Public Property Hauswaehrung() As Byte
        Get
            Return AuftragDaten.Hauswährung
        End Get
        Set(ByVal Value As Byte)
            AuftragDaten.Hauswährung = Value
            PropertyChanged("Hauswaehrung")
        End Set
    End Property

    Public Property BearbeitungsStatus() As Short
        Get
            Return AuftragDaten.BearbeitungsStatus
        End Get
        Set(ByVal Value As Short)
            AuftragDaten.BearbeitungsStatus = Value
            ' Unlike the other setters here, the status is written to the database at once when
            ' GoDBGesperrt is set. It uses objAuftragDA if present, else a temporary
            ' AuftragTableAdapter.
            If GoDBGesperrt Then
                If Not objAuftragDA Is Nothing Then
                    objAuftragDA.Update(AuftragDaten)
                Else
                    Dim DA As New AuftragTableAdapter
                    DA.Update(AuftragDaten)
                    DA = Nothing
                End If
            End If
            PropertyChanged("BearbeitungsStatus")
            ' Marks the project selection list for reload, since the stored status changed.
            blnProjektAuswahllisteReload = True
        End Set
    End Property
    Public Property Gewerk() As String
        Get
            Return AuftragDaten.Gewerk
        End Get
        Set(ByVal Value As String)
            AuftragDaten.Gewerk = Value
            ' The trade also marks the project selection list for reload.
            blnProjektAuswahllisteReload = True
            PropertyChanged("Gewerk")
        End Set
    End Property
    Overridable Property GemeinkostenVorgabe() As Double Implements IProjektRegieVorgang.GemeinkostenVorgabe
        Get
            Return AuftragDaten.GemeinkostenVorgabe
        End Get
        Set(ByVal Value As Double)
            AuftragDaten.GemeinkostenVorgabe = Value
            PropertyChanged("GemeinkostenVorgabe")
            ' Every loaded position collection is recalculated after the overhead value changes.
            GeladenePos_KalkulationenAktualisieren()
        End Set
    End Property

    Property LohngebundeneKostenVorgabe() As Double Implements IProjektRegieVorgang.LohngebundeneKostenVorgabe
        Get
            Return AuftragDaten.LohngebundeneKostenVorgabe
        End Get
        Set(ByVal Value As Double)
            AuftragDaten.LohngebundeneKostenVorgabe = Value
            PropertyChanged("LohngebundeneKostenVorgabe")
            GeladenePos_KalkulationenAktualisieren()
        End Set
    End Property

    ''' <summary>
    ''' Calls AuftragNeuKalkulieren on each collection in PositionenZuStatusCollection. An exception
    ''' in one collection is caught, so the remaining collections are still recalculated.
    ''' </summary>
    Private Sub GeladenePos_KalkulationenAktualisieren()
        For Each pos As clsPositionCollection In PositionenZuStatusCollection
            Try
                pos.AuftragNeuKalkulieren()
            Catch ex As Exception
            End Try
        Next
    End Sub

    Public ReadOnly Property LohnNettoVorgabe() As Double
        Get
            ' Same call as AuftragLohnSelbstkosten except that the fourth argument of
            ' CalcLohnSelbstkosten is 0 instead of 100.
            Return evrovanProjektauftrag.CalcLohnSelbstkosten(MontageDMProMin, GemeinkostenVorgabe, LohngebundeneKostenVorgabe, 0, 100)
        End Get
    End Property


    Public Property VorgabeMinutenWahl() As String
        Get
            Return AuftragDaten.VorgabeMinutenWahl
        End Get
        Set(ByVal Value As String)
            AuftragDaten.VorgabeMinutenWahl = Value
            PropertyChanged("VorgabeMinutenWahl")
        End Set
    End Property


    Overridable Property MontageDMProMin() As Double Implements IProjektRegieVorgang.MontageDMProMin
        Get
            ' The row column is Decimal, so values are converted with CDbl on read and CDec on
            ' write.
            Return CDbl(AuftragDaten.MontageDMProMin)
        End Get
        Set(ByVal Value As Double)
            AuftragDaten.MontageDMProMin = CDec(Value)
            PropertyChanged("MontageDMProMin")
        End Set
    End Property

    Public ReadOnly Property AuftragLohnSelbstkosten() As Double
        Get
            Return evrovanProjektauftrag.CalcLohnSelbstkosten(MontageDMProMin, GemeinkostenVorgabe, LohngebundeneKostenVorgabe, 100, 100)
        End Get
    End Property
    Public Property MitZuschlaegen() As TypZuAbschlagDBBeachtung
        Get
            ' Falls back to the intMitZuschlägen field while no AuftragDaten row exists. Once a
            ' row is present the field is neither read nor written.
            If AuftragDaten Is Nothing Then
                Return intMitZuschlägen
            Else
                Return AuftragDaten.MitZuschlägen
            End If
        End Get
        Set(ByVal Value As TypZuAbschlagDBBeachtung)
            If AuftragDaten Is Nothing Then
                intMitZuschlägen = Value
            Else
                AuftragDaten.MitZuschlägen = Value
            End If
            PropertyChanged("MitZuschlaegen")
        End Set
    End Property

    Public Property MitAbschlaegen() As TypZuAbschlagDBBeachtung
        Get
            If AuftragDaten Is Nothing Then
                Return intMitAbschlägen
            Else
                Return CType(AuftragDaten.MitAbschlägen, TypZuAbschlagDBBeachtung)
            End If
        End Get
        Set(ByVal Value As TypZuAbschlagDBBeachtung)
            If AuftragDaten Is Nothing Then
                intMitAbschlägen = Value
            Else
                AuftragDaten.MitAbschlägen = Value
            End If
            PropertyChanged("MitAbschlaegen")
        End Set
    End Property

    Public Property KalkAenderungGemeinkostenAendern() As Boolean
        Get
            ' Inverted mapping: True stores Entscheidung 0 and False stores 1. Any stored value
            ' other than 1 reads back as True.
            Return Not AuftragDaten.Entscheidung = 1
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                AuftragDaten.Entscheidung = 0
            Else
                AuftragDaten.Entscheidung = 1
            End If
            PropertyChanged("KalkAenderungGemeinkostenAendern", True)
        End Set
    End Property


    Property LPreisKalkAufschlag() As Double Implements IProjektRegieVorgang.LPreisKalkAufschlag
        Get
            Return AuftragDaten.LPreisKalkAufschlag
        End Get
        Set(ByVal Value As Double)
            AuftragDaten.LPreisKalkAufschlag = Value
            PropertyChanged("LPreisKalkAufschlag")
        End Set
    End Property

    Public Property LPreisKalkNettoAufschlag() As Double
        Get
            Return AuftragDaten.LPreisKalkNettoAufschlag
        End Get
        Set(ByVal Value As Double)
            AuftragDaten.LPreisKalkNettoAufschlag = Value
            PropertyChanged("LPreisKalkNettoAufschlag")
        End Set
    End Property
    Function Kalkulation_DataNorm_Art_Listenpreise() As Boolean
        ' Case-insensitive because of Option Compare Text.
        Return Kalkulation_DataNorm_Art = "Listenpreise"
    End Function

    ''' <summary>
    ''' This method, not KalkulationArt_Zuschlaggruppen, implements the interface's
    ''' KalkulationArt_Zuschlaggruppen, so interface callers test Kalkulation_DataNorm_Art rather
    ''' than KalkulationArt.
    ''' </summary>
    Function Kalkulation_DataNorm_Art_Zuschlaggruppen() As Boolean Implements IProjektRegieVorgang.KalkulationArt_Zuschlaggruppen
        Return Kalkulation_DataNorm_Art = "Zuschlagsgruppen"
    End Function
    Overridable Property Kalkulation_DataNorm_Art() As String Implements IProjektRegieVorgang.Kalkulation_DataNorm_Art
        Get
            Return AuftragDaten.Kalkulation_DataNorm_Art
        End Get
        Set(ByVal Value As String)
            AuftragDaten.Kalkulation_DataNorm_Art = Value
            PropertyChanged("Kalkulation_DataNorm_Art")
        End Set
    End Property

    Public Property Kalkulation_DataNorm_Netto() As Double
        Get
            Return AuftragDaten.Kalkulation_DataNorm_Netto
        End Get
        Set(ByVal Value As Double)
            AuftragDaten.Kalkulation_DataNorm_Netto = Value
            PropertyChanged("Kalkulation_DataNorm_Netto")
        End Set
    End Property
    Function OZMaskeWahlfrei() As Boolean
        ' Matches "WAHLFREI" in any case, e.g. "Wahlfrei".
        Return OZMaske = "WAHLFREI"
    End Function
    Public Property OZMaske() As String Implements IProjektRegieVorgang.OZMaske
        Get
            Return AuftragDaten.OZMASKE
        End Get
        Set(ByVal Value As String)
            AuftragDaten.OZMASKE = Value
            PropertyChanged("OZMASKE")
            ' The derived OZMASKEWPFFormat value is notified as well, so views bound to it refresh
            ' with the mask.
            PropertyChanged("OZMASKEWPFFormat")
        End Set
    End Property
    Public Property OZSchrittweite() As Integer
        Get
            Return AuftragDaten.OZSchrittweite
        End Get
        Set(ByVal Value As Integer)
            AuftragDaten.OZSchrittweite = Value
            PropertyChanged("OZSchrittweite")
        End Set
    End Property

    ''' <summary>
    ''' Loads every setting whose Feldname matches "ABAdr%Label" once per instance. The sixth
    ''' character, the one right after "ABAdr", is taken as the address number. Only values 1 to 4
    ''' are stored, at index number − 1, with "&amp;" removed. For example, Feldname "ABAdr2Label"
    ''' with Wert "&amp;Rechnung" puts "Rechnung" into strColAdrLabel(1).
    ''' </summary>
    Public Function GetAdrLabel(AdrArtNr As Byte) As String
        If blnColAdrLabelInit = False Then
            ' The flag is set before loading, so a load that fails part-way is not retried on
            ' later calls.
            blnColAdrLabelInit = True
            Dim adrlabelList As Global.Quatero.Basis.DataSets.tblVorgaben.VorgabenDataTable
            Dim da As New Global.Quatero.Basis.DataSets.tblVorgabenTableAdapters.VorgabenTableAdapter
            adrlabelList = da.GetDataByFeldnameLike("ABAdr%Label")
            For Each Vorgabe As Global.Quatero.Basis.DataSets.tblVorgaben.VorgabenRow In adrlabelList.Rows
                Select Case Mid(Vorgabe.Feldname, 6, 1)
                    Case 1, 2, 3, 4
                        strColAdrLabel(CDbl(Mid(Vorgabe.Feldname, 6, 1)) - 1) = Replace(Vorgabe.Wert.ToString, "&", "")
                End Select
            Next
        End If
        ' AdrArtNr is 1-based: 1 reads index 0, and 4 reads index 3.
        Return strColAdrLabel(AdrArtNr - 1)
    End Function
    Public ReadOnly Property Adresse1_Label() As String
        Get
            Return GetAdrLabel(1)
        End Get
    End Property
    Public ReadOnly Property Adresse2_Label() As String
        Get
            Return GetAdrLabel(2)
        End Get
    End Property
    Public ReadOnly Property Adresse3_Label() As String
        Get
            Return GetAdrLabel(3)
        End Get
    End Property
    Public ReadOnly Property Adresse4_Label() As String
        Get
            Return GetAdrLabel(4)
        End Get
    End Property


    ''' <summary>
    ''' Loads the order's address rows once and caches the table. Later calls return the same table,
    ''' loaded for the AuftragNr current at the first call.
    ''' </summary>
    Public Function TableAuftragAdr() As tblAuftrag_Adr.Auftrag_AdrDataTable
        If objTableAuftragAdr Is Nothing Then
            Dim da As New Auftrag_AdrTableAdapter
            objTableAuftragAdr = da.GetDataByAuftragNr(AuftragNr)
            da = Nothing
        End If
        Return objTableAuftragAdr
    End Function

    ''' <summary>
    ''' With a cached table, it refills that same object with ClearBeforeFill off, so holders of the
    ''' table see the changes. If the table has a primary key, matching rows are refreshed and new
    ''' ones appended. Rows already deleted in the database are not removed.
    ''' </summary>
    Public Function ReloadTableAuftragAdr() As tblAuftrag_Adr.Auftrag_AdrDataTable
        If objTableAuftragAdr Is Nothing Then
            Dim da As New Auftrag_AdrTableAdapter
            objTableAuftragAdr = da.GetDataByAuftragNr(AuftragNr)
            da = Nothing
        Else
            Dim da As New Auftrag_AdrTableAdapter
            da.ClearBeforeFill = False
            da.FillByAuftragNr(objTableAuftragAdr, AuftragNr)
            da = Nothing
        End If
        Return objTableAuftragAdr
    End Function

End Class
