' Wraps one invoice row that belongs to a parent clsProjektauftrag and exposes it as bindable
' properties through INotifyPropertyChanged. Values come from three places: the row itself, the
' parent's keyed side data (status 60 with the invoice number as key), and lookups cached on first
' use, such as receivables figures, tax rates and address objects. Setters that change values used
' in the output text set blnBrauchtTextRefresh; SaveChanges later writes the row, rebuilds that
' text when the flag is set, and reads the row back. Changing RechnungNr re-keys positions, texts,
' the folder row and the print-date row before the row itself takes the new number. Lock state
' flows through the parent's SonstKeyChanged event, which each instance listens to until its row
' is deleted or detached. Option Compare Text makes every string comparison here ignore case,
' including the folder prefix and the name matches.
Option Compare Text

Imports System.ComponentModel
Imports System.Windows.Data

Imports Quatero.ProjektRegieauftrag.Basis.DBConnect
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.clsXMLObjectPropertyConnector
Imports Quatero.Basis.evrovanProjektauftrag


Public Class clsABRechnungModel
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Cached side-data row holding the folder name for this invoice's files. ABRechFilesPfad
    ''' reloads it whenever it is Nothing or detached, and SaveChanges writes it back while it has
    ''' pending changes.
    ''' </summary>
    Private objRowFilesPfad As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Nothing
    ''' <summary>
    ''' Set by setters that change values used in the generated output text. SaveChanges rebuilds
    ''' that text and refills the row only while this is True, then clears it.
    ''' </summary>
    Private blnBrauchtTextRefresh As Boolean = False

    ''' <summary>
    ''' Returns this invoice's folder with a trailing backslash, or an empty string. The name is
    ''' looked up in side data under the order number, status 60, the invoice number and WertID 60.
    ''' Only when no row exists is a new numbered name worked out from the folders already on disk.
    ''' Passing CreateIfNotExists creates that folder and saves a matching row; without it, an
    ''' invoice without a row yields an empty string, which ABRechFilesPfadExists and the RechnungNr
    ''' setter rely on.
    ''' </summary>
    Public Function ABRechFilesPfad(Optional ByVal CreateIfNotExists As Boolean = False) As String
        If objRowFilesPfad Is Nothing OrElse objRowFilesPfad.RowState = System.Data.DataRowState.Detached Then
            Using ad As New Quatero.Projektauftrag.Datenzugriff.tblAuftrag_SonstDatenTableAdapters.Auftrag_SonstDatenTableAdapter
                ' Uses the current RechnungNr, so a call made before the number changes finds the
                ' row under the old number.
                Dim td As tblAuftrag_SonstDaten.Auftrag_SonstDatenDataTable = ad.GetDataByAuftragNrStatusSonstKeyWertID(Projektauftrag.AuftragNr, 60, RechnungNr, 60)
                If td.Rows.Count > 0 Then
                    objRowFilesPfad = CType(td.Rows(0), tblAuftrag_SonstDaten.Auftrag_SonstDatenRow)
                Else
                    ' Left(..., Length - 1) drops the last character of AuftragFilesPfad, which is
                    ' expected to be the trailing separator, so DirectoryInfo gets the bare
                    ' folder.
                    Dim FilesPfad As New System.IO.DirectoryInfo(Left(Projektauftrag.AuftragFilesPfad, Projektauftrag.AuftragFilesPfad.Length - 1))
                    Dim Unterverzeichnisse() As System.IO.DirectoryInfo = FilesPfad.GetDirectories()
                    Dim RechNoMax As Integer = 0
                    For Each Unterverzeichnis As System.IO.DirectoryInfo In Unterverzeichnisse
                        ' Only subfolders whose names start with ABRECH in any case and carry a
                        ' number in characters 7 to 10 count toward the highest number.
                        If Left(Unterverzeichnis.Name, 6) = "ABRECH" AndAlso Right(Unterverzeichnis.Name, 5) = ".evrovan" AndAlso IsNumeric(Mid(Unterverzeichnis.Name, 7, 4)) Then
                            If Val(Mid(Unterverzeichnis.Name, 7, 4)) > RechNoMax Then
                                RechNoMax = CInt(Val(Mid(Unterverzeichnis.Name, 7, 4)))
                            End If
                        End If
                    Next
                    ' The new folder takes the next number after the highest one found.
                    ' Example: an existing "ABRECH0007.evrovan" leads to "ABRECH0008.evrovan".
                    RechNoMax += 1

                    ' Format(..., "0000") pads the number to four digits, the same width that
                    ' Mid(..., 7, 4) reads back when scanning.
                    Dim NeuerPfad As String = System.IO.Path.Combine(Projektauftrag.AuftragFilesPfad, "ABRECH" & Format(RechNoMax, "0000") & ".evrovan")

                    ' When the folder already exists or creation was not requested, nothing is
                    ' saved and the caller gets an empty string.
                    If CreateIfNotExists AndAlso Not System.IO.Directory.Exists(NeuerPfad) Then
                        Try
                            System.IO.Directory.CreateDirectory(NeuerPfad)
                            ' The new row is added to the freshly loaded table, saved at once and
                            ' kept in objRowFilesPfad, so later calls use it instead of rescanning
                            ' the disk.
                            objRowFilesPfad = CType(td.NewAuftrag_SonstDatenRow, tblAuftrag_SonstDaten.Auftrag_SonstDatenRow)
                            objRowFilesPfad.AuftragNr = Projektauftrag.AuftragNr
                            objRowFilesPfad.Status = 60
                            objRowFilesPfad.SonstKey = RechnungNr
                            objRowFilesPfad.WertID = 60
                            objRowFilesPfad.Wert = "ABRECH" & Format(RechNoMax, "0000") & ".evrovan"
                            td.Rows.Add(objRowFilesPfad)
                            ad.Update(td)
                        Catch ex As Exception
                            ' A failure shows a message box but still falls through to return
                            ' NeuerPfad, so the caller gets a path even if the folder or the row
                            ' was not written.
                            MsgBox(ex.Message, vbCritical, "Fehler bei Pfadanlage")
                        End Try

                        Return NeuerPfad & "\"
                    Else
                        Return ""
                    End If
                End If
            End Using
        End If
        ' Reached when a cached or found row exists. Its Wert holds only the folder name, which is
        ' joined to the order's files folder.
        Return System.IO.Path.Combine(Projektauftrag.AuftragFilesPfad, objRowFilesPfad.Wert) & "\"
    End Function

    ''' <summary>
    ''' Never creates anything because it passes False. An invoice without a stored folder row
    ''' therefore reports False even when a folder of that pattern exists on disk.
    ''' </summary>
    Public Function ABRechFilesPfadExists() As Boolean
        If ABRechFilesPfad(False) <> "" Then
            Return System.IO.Directory.Exists(ABRechFilesPfad(False))
        End If
        Return False
    End Function

    ''' <summary>
    ''' Counts entries in the order's invoice list whose LfdNr is above 0 and below this invoice's
    ''' LfdNr. VorgängerDebiGebucht is increased, not reset, for each counted entry already booked
    ''' in receivables. Example: list LfdNr 1, 2, 0 and 4, with this invoice at 4, returns 2 and
    ''' skips the 0 entry and itself.
    ''' </summary>
    Public Function AnzahlVorgaenger(Optional ByRef VorgängerDebiGebucht As Integer = 0) As Integer
        Dim FehlerAnz As Integer = 0
        For LfDstart As Integer = CInt(Projektauftrag.ListeABRechnungen.Count - 1) To 0 Step -1
            Dim abr As clsABRechnungModel = CType(Projektauftrag.ListeABRechnungen.Item(LfDstart), clsABRechnungModel)
            ' Ist eine gelöschte AB Rechnung dabei ?
            If abr.LfdNr > 0 Then
                If abr.LfdNr < LfdNr Then
                    FehlerAnz += 1
                    ' InDebitorenGebucht runs a database query on every read, so this adds one
                    ' query per counted predecessor.
                    If abr.InDebitorenGebucht Then
                        ' werden ABR's vorher die in den Debitoren schon gebucht sind gelöscht bricht
                        ' bei z.B.'Gesamtabrechnung' zukünftig das Berechnen der Vorgängerbeträge. Da die gelöschte AB
                        ' nicht aus ListeABRechnungen verschwindet.
                        VorgängerDebiGebucht += 1
                    End If
                End If
            End If
        Next
        Return FehlerAnz
    End Function
    ''' <summary>
    ''' Fills a new collection from the parent's factory using the same predecessor filter as
    ''' AnzahlVorgaenger. Because the loop runs backwards, items are added from the last list
    ''' position to the first. The result is typed Object, so Add is bound late.
    ''' </summary>
    Public Function ListeABVorgaenger() As Object
        Dim Datenausgabe As Object = Projektauftrag.CreateABRechnungCollection

        For LfDstart As Integer = CInt(Projektauftrag.ListeABRechnungen.Count - 1) To 0 Step -1
            Dim abr As clsABRechnungModel = CType(Projektauftrag.ListeABRechnungen.Item(LfDstart), clsABRechnungModel)
            ' Ist eine gelöschte AB Rechnung dabei ?
            If abr.LfdNr > 0 Then
                If abr.LfdNr < LfdNr Then
                    Datenausgabe.Add(abr)
                End If
            End If
        Next

        Return Datenausgabe
    End Function

    ''' <summary>
    ''' Stored in the parent's extra order data under status 60 and this invoice number. The getter
    ''' returns an empty string unless the stored text parses as a date later than 1 January 1900,
    ''' the empty-date marker used throughout this file.
    ''' </summary>
    Public Property Leistungsdatum As String
        Get
            Dim strWert As String = Projektauftrag.WeitereAuftragdaten.Leistungsdatum(60, RechnungNr)
            If IsDate(strWert) AndAlso CDate(strWert) > #1/1/1900# Then
                Return strWert
            End If
            Return ""
        End Get
        Set(value As String)
            Projektauftrag.WeitereAuftragdaten.Leistungsdatum(60, RechnungNr) = value
            PropertyChanged("Leistungsdatum")
        End Set
    End Property
    ''' <summary>
    ''' Same storage and empty-date rule as Leistungsdatum, for the end of the period.
    ''' </summary>
    Public Property BisLeistungsdatum As String
        Get
            Dim strWert As String = Projektauftrag.WeitereAuftragdaten.BisLeistungsdatum(60, RechnungNr)
            If IsDate(strWert) AndAlso CDate(strWert) > #1/1/1900# Then
                Return strWert
            End If
            Return ""
        End Get
        Set(value As String)
            Projektauftrag.WeitereAuftragdaten.BisLeistungsdatum(60, RechnungNr) = value
            PropertyChanged("BisLeistungsdatum")
        End Set
    End Property
    ''' <summary>
    ''' True as soon as either end of the period holds a valid date. Each read goes through both
    ''' getters and so through the stored data.
    ''' </summary>
    Public ReadOnly Property LeistungszeitraumDefiniert As Boolean
        Get
            Dim VonDatum As String = Leistungsdatum
            Dim BisDatum As String = BisLeistungsdatum
            If VonDatum <> "" OrElse BisDatum <> "" Then
                Return True
            End If
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Cached side-data row for the period description. It is cached only once found, so while no
    ''' row exists every read repeats the lookup.
    ''' </summary>
    Private objRowBeschreibung_Leistungszeitraum As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Nothing
    Public Property Beschreibung_Leistungszeitraum As String
        Get
            If objRowBeschreibung_Leistungszeitraum Is Nothing Then
                objRowBeschreibung_Leistungszeitraum = Projektauftrag.GetSonstDatenRow(60, RechnungNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.BeschreibungLeistungszeitraum)
            End If
            If objRowBeschreibung_Leistungszeitraum Is Nothing Then
                Return ""
            Else
                Return objRowBeschreibung_Leistungszeitraum.Wert
            End If
        End Get
        Set(value As String)
            ' Writes through the parent rather than through the cached row.
            Projektauftrag.SetSonstDaten(60, RechnungNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.BeschreibungLeistungszeitraum, value)
            PropertyChanged("Beschreibung_Leistungszeitraum")
        End Set
    End Property

    ''' <summary>
    ''' The four Rechnung...steuer flags are views on one MwStArt code: 0 here, then 3, 4 and 2
    ''' below. Reading compares with that code, and assigning selects it, so at most one flag is
    ''' True and a binding that assigns one flag switches all four.
    ''' </summary>
    Public Property RechnungMitMehrwertsteuer As Boolean
        Get
            Return MwStArt = 0
        End Get
        Set(value As Boolean)
            MwStArt = 0
        End Set
    End Property
    Public Property RechnungOhneMehrwertsteuer As Boolean
        Get
            Return MwStArt = 3
        End Get
        Set(value As Boolean)
            MwStArt = 3
        End Set
    End Property
    Public Property RechnungParagraph13 As Boolean
        Get
            Return MwStArt = 4
        End Get
        Set(value As Boolean)
            MwStArt = 4
        End Set
    End Property

    Public Property RechnungInclMehrwertsteuer As Boolean
        Get
            Return MwStArt = 2
        End Get
        Set(value As Boolean)
            MwStArt = 2
        End Set
    End Property

    ''' <summary>
    ''' Converts a price to net according to the tax code. Codes 2 and 0 divide by 1 plus the rate,
    ''' with MWST_Satz in percent; codes 3 and 4 return the price unchanged; any other code throws.
    ''' Example: 119 at 19 percent gives 119 / 1.19 = 100.00.
    ''' </summary>
    Public Function BerechneNettopreis(ByVal APreis As Double) As Double
        If RechnungInclMehrwertsteuer Then
            Return UtilDouble.SetNachkomma(APreis / (1 + MWST_Satz / 100), 2)
        ElseIf RechnungMitMehrwertsteuer Then
            Return UtilDouble.SetNachkomma(APreis / (1 + MWST_Satz / 100), 2)
        ElseIf RechnungOhneMehrwertsteuer OrElse RechnungParagraph13 Then
            Return APreis
        Else
            Throw New Exception("hm")
        End If
    End Function

    ''' <summary>
    ''' Converts toward gross. Code 0 multiplies by 1 plus the rate, while codes 2, 3 and 4 return
    ''' the price as given. Example: 100 at 19 percent gives 119.00 under code 0 and stays 100 under
    ''' code 2.
    ''' </summary>
    Public Function BerechneBruttopreis(ByVal APreis As Double) As Double
        If RechnungInclMehrwertsteuer Then
            Return APreis
        ElseIf RechnungMitMehrwertsteuer Then
            Return UtilDouble.SetNachkomma(APreis * (1 + MWST_Satz / 100), 2)
        ElseIf RechnungOhneMehrwertsteuer OrElse RechnungParagraph13 Then
            Return APreis
        Else
            Throw New Exception("hm")
        End If
    End Function

    ''' <summary>
    ''' True when the receivables view has at least one row with RechnungVon=1 for this order number
    ''' and invoice number. Single quotes in both values are doubled before they go into the SQL
    ''' text. The query runs on every read, because nothing is cached.
    ''' </summary>
    Public ReadOnly Property InDebitorenGebucht As Boolean
        Get
            With Datenbank.SqlConnect.OpenDataset("SELECT RechNr, FibuGebucht FROM DebiVerwView WHERE VorgNr='" & Replace(Projektauftrag.AuftragNr, "'", "''") & "' AND RechnungVon=1 AND (RechNr='" & Replace(RechnungNr, "'", "''") & "')").Tables(0)
                Return .Rows.Count > 0
            End With
        End Get
    End Property

    ''' <summary>
    ''' Shared flag for all Debi properties below. The first read of any of them loads every value
    ''' at once through DebitorWerteLaden, and later reads return the cached fields until a forced
    ''' reload.
    ''' </summary>
    Private blnDebiGeladen As Boolean = False
    Private dblDebiMWSTSatz As Double
    Private datDebiZahlDatum As Date
    Private dblDebiZahlBetragNetto As Double
    Private dblDebiZahlBetragBrutto As Double
    Private dblDebiRestBetragNetto As Double
    Private dblDebiRestBetragBrutto As Double
    Private dblDebiSkontoSatzGebucht As Double
    Private dblDebiSkontoGebuchtNetto As Double
    Private dblDebiSkontoGebuchtBrutto As Double
    Private dblDebiMinderungNetto As Double
    Private dblDebiMinderungBrutto As Double
    Private dblDebiSicherheitNetto As Double
    Private dblDebiSicherheitBrutto As Double
    Private dblDebiSicherheitProzent As Double
    Private dblDebiBrutto As Double
    Private dblDebiNetto As Double
    Private dblDebiAbzugBetrag As Double

    ''' <summary>
    ''' Each Debi getter follows the same pattern: load on first use, then return its own cached
    ''' field.
    ''' </summary>
    Public ReadOnly Property DebiMWSTSatz As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiMWSTSatz
        End Get
    End Property
    Public ReadOnly Property DebiZahlDatum As Date
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return datDebiZahlDatum
        End Get
    End Property
    Public ReadOnly Property DebiZahlBetragNetto As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiZahlBetragNetto
        End Get
    End Property
    Public ReadOnly Property DebiZahlBetragBrutto As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiZahlBetragBrutto
        End Get
    End Property
    Public ReadOnly Property DebiRestBetragNetto As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiRestBetragNetto
        End Get
    End Property
    Public ReadOnly Property DebiRestBetragBrutto As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiRestBetragBrutto
        End Get
    End Property
    Public ReadOnly Property DebiSkontoSatzGebucht As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiSkontoSatzGebucht
        End Get
    End Property
    Public ReadOnly Property DebiSkontoGebuchtNetto As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiSkontoGebuchtNetto
        End Get
    End Property
    Public ReadOnly Property DebiSkontoGebuchtBrutto As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiSkontoGebuchtBrutto
        End Get
    End Property
    Public ReadOnly Property DebiMinderungNetto As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiMinderungNetto
        End Get
    End Property
    Public ReadOnly Property DebiMinderungBrutto As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiMinderungBrutto
        End Get
    End Property
    Public ReadOnly Property DebiSicherheitNetto As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiSicherheitNetto
        End Get
    End Property
    Public ReadOnly Property DebiSicherheitBrutto As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiSicherheitBrutto
        End Get
    End Property
    Public ReadOnly Property DebiSicherheitProzent As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiSicherheitProzent
        End Get
    End Property
    Public ReadOnly Property DebiBrutto As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiBrutto
        End Get
    End Property
    Public ReadOnly Property DebiNetto As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiNetto
        End Get
    End Property

    Public ReadOnly Property DebiAbzugBetrag As Double
        Get
            If Not blnDebiGeladen Then
                DebitorWerteLaden()
            End If
            Return dblDebiAbzugBetrag
        End Get
    End Property

    ''' <summary>
    ''' Passes the cached fields directly to DebiVerw_GetDebitorWerteNeu together with the invoice
    ''' number, then derives dblDebiAbzugBetrag when that call returns True. Pass NeuLadenErzwingen
    ''' to reload after the flag is already set.
    ''' </summary>
    Public Sub DebitorWerteLaden(Optional ByVal NeuLadenErzwingen As Boolean = False)
        Dim dac As New Quatero.Debitoren.Allgemein.DebiAllgemeinConnect
        If Not blnDebiGeladen OrElse NeuLadenErzwingen Then
            ' The flag is set before the call. When the call returns False, the deduction is not
            ' recomputed and no retry happens until a forced reload.
            blnDebiGeladen = True
            With dac
                ' Receive values from the lookup that this class does not keep.
                Dim not_dblRechBruttoGebucht As Double
                Dim not_dblRechNettoGebucht As Double
                Dim not_intZahlWaehrung As Integer
                Dim not_strZahlEWKurs As String = ""

                ' Druckdatum.Value is read as an argument, so a print date must exist;
                ' Nullable.Value throws when Druckdatum is Nothing.
                If .DebiVerw_GetDebitorWerteNeu(RechnungNr,
                                    datDebiZahlDatum, dblDebiZahlBetragNetto, dblDebiZahlBetragBrutto,
                                    dblDebiRestBetragNetto, dblDebiRestBetragBrutto,
                                    not_dblRechBruttoGebucht, not_dblRechNettoGebucht,
                                    dblDebiMinderungNetto, dblDebiMinderungBrutto,
                                    dblDebiSicherheitBrutto, dblDebiSicherheitProzent,
                                    dblDebiSkontoGebuchtNetto,
                                    dblDebiSkontoGebuchtBrutto, dblDebiSkontoSatzGebucht,
                                    not_intZahlWaehrung, not_strZahlEWKurs, dblDebiBrutto, dblDebiNetto, Druckdatum.Value) Then
                    ' The deduction is the amount paid plus the booked discount, plus the booked
                    ' reduction when the global setting asks for it. All amounts use the net or
                    ' gross basis chosen by the order's AB_Netto flag. Example: paid 1000,
                    ' discount 20 and reduction 50 give 1070 with the setting and 1020 without it.
                    If clsProjektauftrag.GlobaleVorgaben.ABRech_AuchAbzugMinderung Then
                        If Projektauftrag.AB_Netto Then
                            dblDebiAbzugBetrag = UtilDouble.SetNachkomma(dblDebiZahlBetragNetto + dblDebiSkontoGebuchtNetto + dblDebiMinderungNetto, 2)
                        Else
                            dblDebiAbzugBetrag = UtilDouble.SetNachkomma(dblDebiZahlBetragBrutto + dblDebiSkontoGebuchtBrutto + dblDebiMinderungBrutto, 2)
                        End If
                    Else
                        If Projektauftrag.AB_Netto Then
                            dblDebiAbzugBetrag = UtilDouble.SetNachkomma(dblDebiZahlBetragNetto + dblDebiSkontoGebuchtNetto, 2)
                        Else
                            dblDebiAbzugBetrag = UtilDouble.SetNachkomma(dblDebiZahlBetragBrutto + dblDebiSkontoGebuchtBrutto, 2)
                        End If
                    End If
                End If
            End With
            ' Notification goes through the base class with the argument Debi after every load
            ' attempt, including one where the lookup returned False.
            MyBase.NotifyPropertiesChanged("Debi")
        End If
    End Sub

    ''' <summary>
    ''' Tri-state cache: 2 means not yet checked, 1 means locked, 0 means not locked.
    ''' </summary>
    Private bytGoBDGesperrt As Byte = 2

    Public ReadOnly Property GoBDGesperrt As Boolean
        Get
            ' The lock check runs only when a parent order and a non-empty invoice number exist;
            ' until then the property reports False and keeps trying. After the first check the
            ' answer is never queried again for this instance.
            If Projektauftrag IsNot Nothing AndAlso RechnungNr <> "" Then
                If bytGoBDGesperrt = 2 Then
                    If Quatero.Debitoren.Allgemein.DebitorBase.IsGoBDGesperrt(RechnungNr, Projektauftrag.AuftragNr) Then
                        bytGoBDGesperrt = 1
                    Else
                        bytGoBDGesperrt = 0
                    End If
                End If
            End If
            Return bytGoBDGesperrt = 1
        End Get
    End Property

    ''' <summary>
    ''' Loaded from the parent for this invoice number on first read, then reused.
    ''' </summary>
    Private objMWSTSaetze As System.Collections.ObjectModel.ObservableCollection(Of clsProjektMWSTSatz)

    Public ReadOnly Property MWSTSaetze As System.Collections.ObjectModel.ObservableCollection(Of clsProjektMWSTSatz)
        Get
            If objMWSTSaetze Is Nothing Then
                objMWSTSaetze = Projektauftrag.GetMWSTSaetze(TypAuftragStatus.StatusAbschlagRechnung, RechnungNr)
            End If
            Return objMWSTSaetze
        End Get
    End Property
    Private objAnzeigeView As ICollectionView
    ''' <summary>
    ''' Filtered view that hides tax-rate entries whose ID is 3. GetDefaultView returns the view WPF
    ''' shares for that collection, so the filter also applies to any other binding that uses the
    ''' collection's default view.
    ''' </summary>
    Public ReadOnly Property MWSTSaetzeUngleich0 As ICollectionView
        Get
            If objAnzeigeView Is Nothing Then
                objAnzeigeView = CollectionViewSource.GetDefaultView(MWSTSaetze)
                objAnzeigeView.Filter = Function(x) DirectCast(x, clsProjektMWSTSatz).ID <> 3
            End If
            Return objAnzeigeView
        End Get
    End Property

    ''' <summary>
    ''' Holds the printed flag only while no row is attached.
    ''' </summary>
    Private blnRechnungGedruckt As Boolean

    ''' <summary>
    ''' With a row attached, the flag lives in the row and also locks or unlocks both address
    ''' objects. The setter raises the parent's SonstKeyChanged with the same old and new key. This
    ''' class's handler answers that on every subscribed instance by re-announcing its lock
    ''' properties.
    ''' </summary>
    Public Property RechnungGedruckt As Boolean
        Get
            If Row Is Nothing Then
                Return blnRechnungGedruckt
            Else
                Return Row.RechnungGedruckt
            End If
        End Get
        Set(value As Boolean)
            If Row Is Nothing Then
                blnRechnungGedruckt = value
            Else
                Row.RechnungGedruckt = value
                Adresse1.gesperrt = value
                Adresse4.gesperrt = value
            End If
            Projektauftrag.RaiseEvent_SonstKeyChanged(TypAuftragStatus.StatusAbschlagRechnung, RechnungNr, RechnungNr)
            PropertyChanged("RechnungGedruckt")
            PropertyChanged("BearbeitungGesperrt")
        End Set
    End Property
    ''' <summary>
    ''' Print date from the parent's print-date table, found by status 60 and this invoice number; a
    ''' null date or 1 January 1900 reads as Nothing. The setter only updates an existing row: if
    ''' none matches, nothing changes and no notification is raised. Setting Nothing writes 1
    ''' January 1900.
    ''' </summary>
    Public Property Druckdatum() As Date?
        Get
            For Each drow As tblAuftrag_Druckdatum.Auftrag_DruckdatumRow In Projektauftrag.DTDruckdatum
                If drow.Status = 60 AndAlso drow.Nummer = RechnungNr Then
                    If drow.IsDruckDatumNull OrElse drow.DruckDatum = #1/1/1900# Then
                        Return Nothing
                    Else
                        Return drow.DruckDatum
                    End If
                End If
            Next
            Return Nothing
        End Get
        Set(value As Date?)
            For Each drow As tblAuftrag_Druckdatum.Auftrag_DruckdatumRow In Projektauftrag.DTDruckdatum
                If drow.Status = 60 AndAlso drow.Nummer = RechnungNr Then
                    If Not value.HasValue Then
                        drow.DruckDatum = #1/1/1900#
                    Else
                        drow.DruckDatum = value.Value
                    End If
                    PropertyChanged("Druckdatum")
                    Exit For
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Handed to the address objects as a delegate, so they ask for the current lock state each
    ''' time instead of keeping a copy.
    ''' </summary>
    Private Function AdrReadonly() As Boolean
        Return Not BearbeitungErlaubt
    End Function

    ''' <summary>
    ''' True only for an address with a number above 0 that differs from the order's own address 1.
    ''' </summary>
    Public ReadOnly Property Adresse1Unterschiedlich As Boolean
        Get
            Return Adresse1.Nummer > 0 AndAlso Not Projektauftrag.Adresse1.Gleich(Adresse1)
        End Get
    End Property


    Private objAdr1 As clsAuftragAdresse
    ''' <summary>
    ''' Created on first read for address slot 1, using the invoice number current at that moment,
    ''' and reused afterwards.
    ''' </summary>
    Public ReadOnly Property Adresse1() As clsAuftragAdresse
        Get
            If objAdr1 Is Nothing Then
                objAdr1 = Projektauftrag.CreateAdressObject(1, TypAuftragStatus.StatusAbschlagRechnung, RechnungNr)
                objAdr1.CheckIsReadOnly = AddressOf AdrReadonly
            End If
            Return objAdr1
        End Get
    End Property

    Public ReadOnly Property Adresse4Unterschiedlich As Boolean
        Get
            Return Adresse4.Nummer > 0 AndAlso Not Projektauftrag.Adresse4.Gleich(Adresse4)
        End Get
    End Property

    Private objAdr4 As clsAuftragAdresse
    ''' <summary>
    ''' Same pattern as Adresse1, for address slot 4.
    ''' </summary>
    Public ReadOnly Property Adresse4() As clsAuftragAdresse
        Get
            If objAdr4 Is Nothing Then
                objAdr4 = Projektauftrag.CreateAdressObject(4, TypAuftragStatus.StatusAbschlagRechnung, RechnungNr)
                objAdr4.CheckIsReadOnly = AddressOf AdrReadonly
            End If
            Return objAdr4
        End Get
    End Property

    ''' <summary>
    ''' Appends a Rechnung element to Ziel holding this invoice's header values and a Positionen
    ''' child that each position fills through its own CopyTo. Row must be set, since most values
    ''' come straight from it. MWSTSatz here is the stored fraction from the row, not the percentage
    ''' that MWST_Satz returns.
    ''' </summary>
    Public Overrides Sub CopyTo(ByVal Ziel As System.Xml.XmlNode)
        Dim XMLnode As System.Xml.XmlNode = Ziel.OwnerDocument.CreateElement("Rechnung")
        Ziel.AppendChild(XMLnode)


        MyBase.WertInXMLNode(XMLnode, RechnungNr, "RechnungNr", True)
        MyBase.WertInXMLNode(XMLnode, EingabeRechDatum, "Datum", True)
        MyBase.WertInXMLNode(XMLnode, Erläuterung, "Erläuterung", True)
        MyBase.WertInXMLNode(XMLnode, Gegenkonto, "Gegenkonto", True)
        MyBase.WertInXMLNode(XMLnode, Sachbearbeiter, "Sachbearbeiter", True)
        MyBase.WertInXMLNode(XMLnode, Verkäufer, "Verkäufer", True)

        MyBase.WertInXMLNode(XMLnode, Row.LfdNr, "LfdNr", True)
        MyBase.WertInXMLNode(XMLnode, Row._RechBetrag_Netto_, "BetragNetto", True)
        MyBase.WertInXMLNode(XMLnode, Row._RechBetrag_Brutto_, "BetragBrutto", True)

        MyBase.WertInXMLNode(XMLnode, Row.Hauswährung, "HW", True)
        MyBase.WertInXMLNode(XMLnode, Row.Druckwährung, "DW", True)
        MyBase.WertInXMLNode(XMLnode, Row.MwSt_Satz, "MWSTSatz", True)
        MyBase.WertInXMLNode(XMLnode, Row.MwStArt, "MWSTArt", True)
        MyBase.WertInXMLNode(XMLnode, Row.AusgabeBez, "Ausgabetext", True)

        MyBase.WertInXMLNode(XMLnode, Row.AbzugBetrag, "Abzugbetrag", True)
        MyBase.WertInXMLNode(XMLnode, CStr(Row.AB_Netto), "AB_NettoAbziehen", True)

        Dim XMLPositionenNode As System.Xml.XmlNode = Ziel.OwnerDocument.CreateElement("Positionen")
        XMLnode.AppendChild(XMLPositionenNode)
        For Each ARP As clsAuftragPosition In Projektauftrag.PositionenZuStatus(TypAuftragStatus.StatusAbschlagRechnung, RechnungNr, False).Items
            ARP.CopyTo(XMLPositionenNode)
        Next
    End Sub

    ''' <summary>
    ''' Describes the export as a list of connectors. Each ties a property of this object, the row
    ''' or the position collection to an XML element name and a default value. The collection entry
    ''' has an empty property name and names the Positionen element.
    ''' </summary>
    Public Overrides Function XMLExportDefinition(Optional ByVal Art As Integer = 0) As System.Collections.ObjectModel.Collection(Of clsXMLObjectPropertyConnector)
        Dim ergebnis As New System.Collections.ObjectModel.Collection(Of clsXMLObjectPropertyConnector)
        ergebnis.Add(New clsXMLObjectPropertyConnector(Me, "RechnungNr", "RechnungNr", ""))
        ergebnis.Add(New clsXMLObjectPropertyConnector(Me, "EingabeRechDatum", "Datum", #1/1/1900#))
        ergebnis.Add(New clsXMLObjectPropertyConnector(Me, "Erläuterung", "Erläuterung", ""))
        ergebnis.Add(New clsXMLObjectPropertyConnector(Me, "Gegenkonto", "Gegenkonto", ""))
        ergebnis.Add(New clsXMLObjectPropertyConnector(Me, "Sachbearbeiter", "Sachbearbeiter", ""))
        ergebnis.Add(New clsXMLObjectPropertyConnector(Me, "Verkäufer", "Verkäufer", ""))
        ergebnis.Add(New clsXMLObjectPropertyConnector(Me, "MWSTSaetze", "MWSTSaetze", Nothing))

        ergebnis.Add(New clsXMLObjectPropertyConnector(Row, "LfdNr", "LfdNr", 0))
        ergebnis.Add(New clsXMLObjectPropertyConnector(Row, "_RechBetrag_Netto_", "BetragNetto", 0.0))
        ergebnis.Add(New clsXMLObjectPropertyConnector(Row, "_RechBetrag_Brutto_", "BetragBrutto", 0.0))

        ergebnis.Add(New clsXMLObjectPropertyConnector(Row, "Hauswährung", "HW", 1))
        ergebnis.Add(New clsXMLObjectPropertyConnector(Row, "Druckwährung", "DW", 1))
        ergebnis.Add(New clsXMLObjectPropertyConnector(Row, "MwStArt", "MWSTArt", 0))
        ergebnis.Add(New clsXMLObjectPropertyConnector(Row, "AusgabeBez", "Ausgabetext", ""))
        ergebnis.Add(New clsXMLObjectPropertyConnector(Row, "AbzugBetrag", "Abzugbetrag", 0.0))
        ergebnis.Add(New clsXMLObjectPropertyConnector(Row, "AB_Netto", "AB_NettoAbziehen", False))
        ergebnis.Add(New clsXMLObjectPropertyConnector(Projektauftrag.PositionenZuStatus(TypAuftragStatus.StatusAbschlagRechnung, RechnungNr, False), "", "Positionen", Nothing))

        Return ergebnis
    End Function

    ''' <summary>
    ''' Parent order, set only by the constructor that takes a row; the parameterless constructor
    ''' leaves it Nothing.
    ''' </summary>
    Public ReadOnly Property Projektauftrag() As clsProjektauftrag
        Get
            Return objProjektauftrag
        End Get
    End Property

    Protected objProjektauftrag As clsProjektauftrag
    Private bytMwStArt As Byte
    Private dblMwSt_Satz As Double
    Private strGegenkonto As String

    ''' <summary>
    ''' Like MWST_Satz and Gegenkonto, this falls back to a private field while no row is attached
    ''' and otherwise reads and writes the row.
    ''' </summary>
    Public Overridable Property MwStArt() As Byte
        Get
            If objR Is Nothing Then
                Return bytMwStArt
            Else
                Return objR.MwStArt
            End If
        End Get
        Set(ByVal Value As Byte)
            If objR Is Nothing Then
                bytMwStArt = Value
            Else
                objR.MwStArt = Value
            End If
            PropertyChanged("MwStArt")
        End Set
    End Property

    ''' <summary>
    ''' The row stores the rate as a fraction, while this property works in percent: a stored 0.19
    ''' reads as 19, and assigning 7 stores 0.07. Only a change on an attached row marks the output
    ''' text for refresh.
    ''' </summary>
    Public Property MWST_Satz() As Double
        Get
            If objR Is Nothing Then
                Return dblMwSt_Satz * 100
            Else
                Return objR.MwSt_Satz * 100
            End If
        End Get
        Set(ByVal Value As Double)
            If objR Is Nothing Then
                dblMwSt_Satz = UtilDouble.NZ(Value) / 100
            Else
                objR.MwSt_Satz = UtilDouble.NZ(Value) / 100
                blnBrauchtTextRefresh = True
            End If
            PropertyChanged("MWST_Satz")
        End Set
    End Property


    Public Property Gegenkonto() As String
        Get
            If objR Is Nothing Then
                Return strGegenkonto
            Else
                Return objR.Gegenkonto
            End If
        End Get
        Set(ByVal Value As String)
            If objR Is Nothing Then
                strGegenkonto = Value
            Else
                objR.Gegenkonto = Value
            End If
            PropertyChanged("Gegenkonto")
        End Set
    End Property

    Private objR As tblAuftrag_Rechnungen.Auftrag_RechnungenRow

    ''' <summary>
    ''' The invoice row. Many members use it without checking for Nothing.
    ''' </summary>
    Public ReadOnly Property Row() As tblAuftrag_Rechnungen.Auftrag_RechnungenRow
        Get
            Return objR
        End Get
    End Property


    ''' <summary>
    ''' Lock reason passed to CheckBearbeitenErlaubt by the lock properties; Sperrgrund returns
    ''' whatever it holds after the last check.
    ''' </summary>
    Private strSperrgrund As String = ""
    ''' <summary>
    ''' Same check as BearbeitungGesperrt but with the first flag set to True. It does not announce
    ''' a change of Sperrgrund.
    ''' </summary>
    Public ReadOnly Property BearbeitungFremdGesperrt As Boolean
        Get
            Return Not Projektauftrag.CheckBearbeitenErlaubt(TypAuftragStatus.StatusAbschlagRechnung, RechnungNr, strSperrgrund, True, False)
        End Get
    End Property

    Public Property BearbeitungGesperrt As Boolean
        Get
            Dim altSperrgrund As String = strSperrgrund
            ' The reason text is compared before and after the check, so Sperrgrund is announced
            ' only when it actually changed.
            Dim blnResult As Boolean = Not Projektauftrag.CheckBearbeitenErlaubt(TypAuftragStatus.StatusAbschlagRechnung, RechnungNr, strSperrgrund, False, False)
            If altSperrgrund <> strSperrgrund Then
                PropertyChanged("Sperrgrund")
            End If
            Return blnResult
        End Get
        Set(value As Boolean)
            ' Locking is stored as the printed flag, so setting this property equals setting
            ' RechnungGedruckt and then saving the whole order.
            RechnungGedruckt = value
            Projektauftrag.RaiseEvent_SonstKeyChanged(TypAuftragStatus.StatusAbschlagRechnung, RechnungNr, RechnungNr)
            PropertyChanged("BearbeitungGesperrt")
            PropertyChanged("BearbeitungErlaubt")
            Projektauftrag.SaveChanges()
        End Set
    End Property

    Public ReadOnly Property BearbeitungErlaubt As Boolean
        Get
            Return Not BearbeitungGesperrt
        End Get
    End Property
    Public ReadOnly Property Sperrgrund As String
        Get
            Return strSperrgrund
        End Get
    End Property

    ''' <summary>
    ''' Always has a value, because the row number is wrapped. Assigning Nothing stores 0, which the
    ''' predecessor methods skip.
    ''' </summary>
    Public Property LfdNr() As Integer?
        Get
            Dim rueckgabe As New Integer?(objR.LfdNr)
            Return rueckgabe
        End Get
        Set(ByVal Value As Integer?)
            If Not Value.HasValue Then
                objR.LfdNr = 0
            Else
                objR.LfdNr = Value.Value
            End If
            PropertyChanged("LfdNr")
        End Set
    End Property

    Private strVerkäufer As String

    ''' <summary>
    ''' Renames the invoice everywhere its number serves as a key. The steps that look records up by
    ''' objR.RechnungNr must run before the row takes the new value; afterwards they would find
    ''' nothing under the old number.
    ''' </summary>
    Public Property RechnungNr() As String
        Get
            Return objR.RechnungNr
        End Get
        Set(ByVal Value As String)
            Dim drowDruckdatum As tblAuftrag_Druckdatum.Auftrag_DruckdatumRow
            ' Positions and texts move only when both the old and the new number are non-empty.
            ' The folder and print-date rows below are handled in every case.
            If objR.RechnungNr <> "" AndAlso Value <> "" Then
                DBConnect.LogProjekt(Projektauftrag.AuftragNr, 60, objR.RechnungNr, "Änderung AB-RechNr => " & Value, 0)
                Projektauftrag.SaveChangesSonstDaten()
                ' Only positions already loaded in memory are re-keyed and saved here.
                If Projektauftrag.PositionenZuStatusLoaded(TypAuftragStatus.StatusAbschlagRechnung, objR.RechnungNr, Nothing, False) Then
                    Dim p As clsPositionCollection = Projektauftrag.PositionenZuStatus(TypAuftragStatus.StatusAbschlagRechnung, objR.RechnungNr, True)
                    For Each packauftragposition As clsAuftragPosition In p.Items
                        packauftragposition.SonstKey = Value
                    Next
                    p.SaveDataTableToDB()
                Else

                End If
                With Projektauftrag.TexteZuStatus(TypAuftragStatus.StatusAbschlagRechnung, objR.RechnungNr)
                    If .objRow IsNot Nothing Then
                        .objRow.LfdNr = Value
                        .SaveChanges()
                        blnBrauchtTextRefresh = True
                    End If
                End With
            End If
            ' ABRechFilesPfad still sees the old number here and loads the folder row into
            ' objRowFilesPfad. SaveChanges then writes that row with the new key.
            If ABRechFilesPfad(False) <> "" AndAlso objRowFilesPfad IsNot Nothing Then
                objRowFilesPfad.SonstKey = Value
            End If
            drowDruckdatum = Projektauftrag.GetDruckdatumRow(TypAuftragStatus.StatusAbschlagRechnung, objR.RechnungNr)
            If drowDruckdatum IsNot Nothing Then
                drowDruckdatum.Nummer = Value
                Projektauftrag.SaveChangesDruckdatum()
            End If
            objR.RechnungNr = Value

            ' The row always ends up with a date, today when the current one is empty, and the
            ' explanation text is rebuilt from the new number and that date.
            If Not IsDate(EingabeRechDatum) Then
                EingabeRechDatum = Date.Today
            End If
            Erläuterung = clsProjektauftrag.GlobaleVorgaben.ABRechErläuterungAufbauen(Value, EingabeRechDatum)


            ' Saved immediately; the parent's side data is then reloaded under the new number so
            ' that later lookups find the re-keyed rows.
            SaveChanges()

            Projektauftrag.ReloadSonstDaten(60, Value)


            PropertyChanged("RechnungNr")
        End Set
    End Property

    Public Property Erläuterung() As String
        Get
            Return objR.Erläuterung
        End Get
        Set(ByVal Value As String)
            objR.Erläuterung = Value
            PropertyChanged("Erläuterung")
        End Set
    End Property

    ''' <summary>
    ''' Returns the row date as text, or an empty string when neither the row nor the print date
    ''' holds one. A print date other than 1 January 1900 wins and is copied into the row during the
    ''' read, so reading this property can change the row.
    ''' </summary>
    Public Property EingabeRechDatum() As String
        Get
            Dim RechDatum As Date = Projektauftrag.GetDruckdatum(60, RechnungNr, False)
            If Row.IsRechDatumNull Then
                If RechDatum = #1/1/1900# Then
                    Return ""
                Else
                    Row.RechDatum = RechDatum
                End If
            Else
                If RechDatum <> #1/1/1900# AndAlso Row.RechDatum <> RechDatum Then
                    Row.RechDatum = RechDatum
                End If
            End If
            Return Row.RechDatum
        End Get
        Set(ByVal Value As String)
            ' CDate throws for text that is not a date. The explanation is rebuilt from the
            ' getter, which may already have replaced the new date with the print date.
            Row.RechDatum = CDate(Value)
            Erläuterung = clsProjektauftrag.GlobaleVorgaben.ABRechErläuterungAufbauen(RechnungNr, EingabeRechDatum)
            blnBrauchtTextRefresh = True
            PropertyChanged("EingabeRechDatum")
        End Set
    End Property

    ''' <summary>
    ''' The getter returns only the value last set on this instance. Setting writes straight to the
    ''' database through its own connection: an empty string deletes the stored entry, and anything
    ''' else saves it.
    ''' </summary>
    Public Property Verkäufer() As String
        Get
            Return strVerkäufer
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(Datenbank.SqlConnect.GetSqlCon, Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Verkäufer, Row.RechnungNr, 60, True)
            Else
                evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(Datenbank.SqlConnect.GetSqlCon, Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Verkäufer, Value, Row.RechnungNr, 60, True)
            End If
            strVerkäufer = Value
            PropertyChanged("Verkäufer")
        End Set
    End Property


    ''' <summary>
    ''' Cached side-data row for the contact name; it is looked up again when it is missing or
    ''' detached.
    ''' </summary>
    Private objSachbearbeiterRow As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow
    Private objAdrSachbearbeiter As clsAuftragAdresse
    Public Property Sachbearbeiter() As String
        Get
            If objSachbearbeiterRow Is Nothing OrElse objSachbearbeiterRow.RowState = DataRowState.Detached Then
                objSachbearbeiterRow = Projektauftrag.GetSonstDatenRow(60, RechnungNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter)
            End If
            If objSachbearbeiterRow Is Nothing Then
                Return ""
            Else
                Return objSachbearbeiterRow.Wert
            End If
        End Get
        Set(ByVal Value As String)
            Projektauftrag.SetSonstDaten(60, RechnungNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, Value)
            ' A selected address is dropped when its SuchName no longer equals the typed name,
            ' ignoring case, so AuswahlSachbearbeiter reloads by number on the next read.
            If objAuswahlSachbearbeiter IsNot Nothing AndAlso objAuswahlSachbearbeiter.SuchName <> Value Then
                objAuswahlSachbearbeiter = Nothing
            End If
            PropertyChanged("Sachbearbeiter")
        End Set
    End Property

    ''' <summary>
    ''' Address number of the contact. It is kept per invoice (status 60 and invoice number) when
    ''' AUFTR_SachbearbProStatus is set, and order-wide (status 0, empty key) otherwise.
    ''' </summary>
    Public Overridable Property AdrNrSachbearbeiter() As Integer
        Get
            Dim objRow As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Projektauftrag.GetSonstDatenRow(60, RechnungNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter)
            If Projektauftrag.ProjektRegieVorgaben.AUFTR_SachbearbProStatus Then
                objRow = Projektauftrag.GetSonstDatenRow(60, RechnungNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter)
            Else
                objRow = Projektauftrag.GetSonstDatenRow(0, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter)
            End If
            ' Without a stored number, the name is searched as a prefix in address group 4, and
            ' exactly one match is saved and returned, so reading this property can write side
            ' data. Example: a name Abc that matches one address stores and returns that address's
            ' number; two matches or none return 0.
            If objRow Is Nothing Then
                If Sachbearbeiter <> "" Then
                    Using da As New Quatero.Basis.DataSets.tblAdressenTableAdapters.AdressenTableAdapter
                        Dim dt As Quatero.Basis.DataSets.tblAdressen.AdressenDataTable = da.GetDataByGruppe_LikeSuchname(4, Sachbearbeiter & "%")
                        If dt.Rows.Count = 1 Then
                            If Projektauftrag.ProjektRegieVorgaben.AUFTR_SachbearbProStatus Then
                                Projektauftrag.SetSonstDaten(60, RechnungNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter, dt.Rows(0).Item("Nummer").ToString)
                            Else
                                Projektauftrag.SetSonstDaten(0, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter, dt.Rows(0).Item("Nummer").ToString)
                            End If
                            Return CInt(dt.Rows(0).Item("Nummer"))
                        End If
                    End Using
                End If
                Return 0
            Else
                ' A stored value that is not an integer reads as 0.
                Try
                    Return CInt(objRow.Wert)
                Catch ex As Exception
                    Return 0
                End Try
            End If
        End Get
        Set(ByVal Value As Integer)
            ' The comparison goes through the getter, which may itself store a number found by
            ' name.
            If AdrNrSachbearbeiter <> Value Then
                If Projektauftrag.ProjektRegieVorgaben.AUFTR_SachbearbProStatus Then
                    Projektauftrag.SetSonstDaten(60, RechnungNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter, Value.ToString)
                Else
                    Projektauftrag.SetSonstDaten(0, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter, Value.ToString)
                End If
            End If
            PropertyChanged("AdrNrSachbearbeiter")
        End Set
    End Property

    Private objAuswahlSachbearbeiter As Quatero.Basis.DataSets.tblAdressen.AdressenRow

    ''' <summary>
    ''' Selected address row for the contact, loaded on first read by address number in group 4 when
    ''' that number is above 0.
    ''' </summary>
    Public Property AuswahlSachbearbeiter As Quatero.Basis.DataSets.tblAdressen.AdressenRow
        Get
            If objAuswahlSachbearbeiter Is Nothing AndAlso AdrNrSachbearbeiter > 0 Then
                Using da As New Quatero.Basis.DataSets.tblAdressenTableAdapters.AdressenTableAdapter
                    Dim dt As Quatero.Basis.DataSets.tblAdressen.AdressenDataTable = da.GetDataByGruppe_Nummer(4, AdrNrSachbearbeiter)
                    If dt.Rows.Count = 1 Then
                        objAuswahlSachbearbeiter = CType(dt.Rows(0), Quatero.Basis.DataSets.tblAdressen.AdressenRow)
                    End If
                End Using
            End If
            Return objAuswahlSachbearbeiter
        End Get
        Set(value As Quatero.Basis.DataSets.tblAdressen.AdressenRow)
            ' Read before the field is overwritten, so the previous selection, possibly loaded by
            ' this very read, is available for the clearing case.
            Dim altAdrRow As Quatero.Basis.DataSets.tblAdressen.AdressenRow = AuswahlSachbearbeiter
            ' The field is set before Sachbearbeiter, so that setter sees a matching SuchName and
            ' keeps the new selection.
            objAuswahlSachbearbeiter = value
            If objAuswahlSachbearbeiter IsNot Nothing Then
                Sachbearbeiter = objAuswahlSachbearbeiter.SuchName
                AdrNrSachbearbeiter = objAuswahlSachbearbeiter.Nummer
            Else
                ' wenn vorher ein Objekt gewählt war und nun die Auswahl aufgehoben wurde
                ' oder das übergebene objAuswahlSachbearbeiter nicht leer ist und aber
                ' nicht zu den im Suchfeldeingebenenm Text passt
                If altAdrRow Is Nothing OrElse InStr(altAdrRow.SuchName, Sachbearbeiter) <> 1 Then
                    ' Reached when there was no previous selection or the typed name is not a
                    ' prefix of it, that is, InStr does not return 1. Example: previous Abcdef
                    ' with typed Abc keeps the number, while typed Xyz resets it to 0.
                    AdrNrSachbearbeiter = 0
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Deduction amount in the basis chosen by the order's AB_Netto flag: net when it is True,
    ''' gross otherwise. The getter always returns a value. The setter marks the output text for
    ''' refresh and announces every property derived from it.
    ''' </summary>
    Public Property AbzugBetrag() As Double?
        Get
            Dim rueckgabe As New Double?(objR.AbzugBetrag)
            Return rueckgabe
        End Get
        Set(ByVal Value As Double?)
            objR.AbzugBetrag = Datentypen.UtilDouble.NZ(Value)
            blnBrauchtTextRefresh = True
            PropertyChanged("AbzugBetrag")
            PropertyChanged("EingabeAbzugBetrag")
            PropertyChanged("AbzugBetrag_Netto")
            PropertyChanged("AbzugBetrag_Brutto")
        End Set
    End Property

    ''' <summary>
    ''' Reads or sets the deduction as a net amount. Setting it stores AbzugBetrag in the order's
    ''' basis and also fills the row's net, gross and tax amount. Example at 19 percent, code 0,
    ''' gross basis: setting 100 stores AbzugBetrag 119, gross 119, net 100 and MwSt 19.
    ''' </summary>
    Public Property AbzugBetrag_Netto() As Double
        Get
            If Projektauftrag.AB_Netto Then
                Return AbzugBetrag.Value
            Else
                Return BerechneNettopreis(AbzugBetrag.Value)
            End If
        End Get
        Set(value As Double)
            If Projektauftrag.AB_Netto Then
                AbzugBetrag = value
            Else
                AbzugBetrag = BerechneBruttopreis(value)
            End If
            objR._RechBetrag_Brutto_ = BerechneBruttopreis(value)
            objR._RechBetrag_Netto_ = value
            objR.MwSt = objR._RechBetrag_Brutto_ - objR._RechBetrag_Netto_
        End Set
    End Property

    ''' <summary>
    ''' Mirror of AbzugBetrag_Netto for gross input. Example at 19 percent, code 0, net basis:
    ''' setting 119 stores AbzugBetrag 100, net 100 and MwSt 19.
    ''' </summary>
    Public Property AbzugBetrag_Brutto() As Double
        Get
            If Projektauftrag.AB_Netto Then
                Return BerechneBruttopreis(AbzugBetrag.Value)
            Else
                Return AbzugBetrag.Value
            End If
        End Get
        Set(value As Double)
            If Projektauftrag.AB_Netto Then
                AbzugBetrag = BerechneNettopreis(value)
            Else
                AbzugBetrag = value
            End If
            objR._RechBetrag_Brutto_ = value
            objR._RechBetrag_Netto_ = BerechneNettopreis(value)
            objR.MwSt = objR._RechBetrag_Brutto_ - objR._RechBetrag_Netto_
        End Set
    End Property

    ''' <summary>
    ''' Input in the order's basis. The setter stores it and derives the other of net and gross.
    ''' value must not be Nothing, because value.Value is read after AbzugBetrag has already been
    ''' set.
    ''' </summary>
    Public Property EingabeAbzugBetrag() As Double?
        Get
            Return AbzugBetrag
        End Get
        Set(ByVal value As Double?)
            AbzugBetrag = value
            If Projektauftrag.AB_Netto Then
                objR._RechBetrag_Brutto_ = BerechneBruttopreis(value.Value)
                objR._RechBetrag_Netto_ = value.Value
            Else
                objR._RechBetrag_Brutto_ = value.Value
                objR._RechBetrag_Netto_ = BerechneNettopreis(value.Value)
            End If
            objR.MwSt = objR._RechBetrag_Brutto_ - objR._RechBetrag_Netto_
        End Set
    End Property

    Public Property EingabeMWST_Satz As Double
        Get
            Return MWST_Satz
        End Get
        Set(ByVal value As Double)
            MWST_Satz = value
            ' Re-assigning the current input to itself recomputes net, gross and tax with the new
            ' rate. Example, gross basis: 119 at 19 percent gives net 100; switching to 7 percent
            ' gives 119 / 1.07 = 111.21 and MwSt 7.79.
            EingabeAbzugBetrag = EingabeAbzugBetrag
            PropertyChanged("EingabeMWST_Satz")
        End Set
    End Property


    ''' <summary>
    ''' Tax amount stored directly; the Abzug setters overwrite it with gross minus net.
    ''' </summary>
    Public Property MWST() As Double
        Get
            Return objR.MwSt
        End Get
        Set(ByVal Value As Double)
            objR.MwSt = Value
            blnBrauchtTextRefresh = True
            PropertyChanged("MWST")
        End Set
    End Property

    Public Property VonAufmassBlatt() As String
        Get
            Return objR.VonAufmassBlatt
        End Get
        Set(ByVal Value As String)
            objR.VonAufmassBlatt = Value
            PropertyChanged("VonAufmassBlatt")
        End Set
    End Property

    Public Property BisAufmassBlatt() As String
        Get
            Return objR.BisAufmassBlatt
        End Get
        Set(ByVal Value As String)
            objR.BisAufmassBlatt = Value
            PropertyChanged("BisAufmassBlatt")
        End Set
    End Property

    ''' <summary>
    ''' Fetched from the parent on every read, for status 60 and this invoice number. The three
    ''' methods below each walk that collection and call one action per entry.
    ''' </summary>
    Public ReadOnly Property DELNotierungen As clsAuftrag_DEL_NotierungenZuStatusCollection
        Get
            Return Projektauftrag.GetDELNotierungen(60, RechnungNr)
        End Get
    End Property

    Public Sub SaveDELNotierungenInAuftrag()
        For Each DELNotierung As clsAuftrag_DEL_Notierung In DELNotierungen
            DELNotierung.SaveChanges()
        Next
    End Sub
    Public Sub ReloadDELNotierungenVonVorgaben()
        For Each DELNotierung As clsAuftrag_DEL_Notierung In DELNotierungen
            DELNotierung.ReadFromVorgaben()
        Next
    End Sub
    Public Sub RemoveDELNotierungenAusAuftrag()
        For Each DELNotierung As clsAuftrag_DEL_Notierung In DELNotierungen
            DELNotierung.RemoveFromAuftrag()
        Next
    End Sub

    ''' <summary>
    ''' The event is private but implements INotifyPropertyChanged.PropertyChanged, so bindings
    ''' subscribe through the interface. Because it is private, the override below is the only place
    ''' it can be raised.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Overrides Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Binds the instance to its parent order and row and subscribes to the parent's
    ''' SonstKeyChanged. The subscription keeps this instance reachable from the parent until the
    ''' handler removes itself.
    ''' </summary>
    Sub New(ByVal ParentPJ As clsProjektauftrag, ByVal R As tblAuftrag_Rechnungen.Auftrag_RechnungenRow)

        objProjektauftrag = ParentPJ
        objR = R
        AddHandler objProjektauftrag.SonstKeyChanged, AddressOf HandlePJ_SonstKeyChanged
    End Sub

    Protected Overridable Sub HandlePJ_SonstKeyChanged(AuftragStatus As TypAuftragStatus, AlterSonstKey As String, NeuerSonstKey As String)
        ' A deleted or detached row ends the subscription. Otherwise all four lock-related
        ' properties are announced, whatever status or key the event carried.
        If (Row IsNot Nothing) AndAlso (Row.RowState = DataRowState.Deleted OrElse Row.RowState = DataRowState.Detached) Then
            ' da OrElse Row.RowState = DataRowState.Detached hier noch fehlte funktionierte das löschen einer AB-Rechnung ohne Abschluss der Form nicht. d.h.
            ' es gab eine Fehlermeldung als versucht wurde im Form ein Eingabefeld zu verlassen (RechnungNR). Wenn wieder Probleme auftauchen merken!!!
            RemoveHandler objProjektauftrag.SonstKeyChanged, AddressOf HandlePJ_SonstKeyChanged
        Else
            PropertyChanged("BearbeitungGesperrt")
            PropertyChanged("BearbeitungErlaubt")
            PropertyChanged("BearbeitungFremdGesperrt")
            PropertyChanged("Sperrgrund")
        End If
    End Sub
    ''' <summary>
    ''' Takes the first row of the whole invoice table and attaches no parent, so members that use
    ''' Projektauftrag fail on such an instance. An empty table makes Rows(0) throw.
    ''' </summary>
    Public Sub New()
        Dim da As New Quatero.Projektauftrag.Datenzugriff.tblAuftrag_RechnungenTableAdapters.Auftrag_RechnungenTableAdapter
        Dim dt As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable = da.GetData
        objR = CType(dt.Rows(0), tblAuftrag_Rechnungen.Auftrag_RechnungenRow)
    End Sub
    ''' <summary>
    ''' Writes pending changes in this order: the folder row, then the invoice row with an optional
    ''' text rebuild, then the contact name to the order.
    ''' </summary>
    Public Overrides Sub SaveChanges()
        If objRowFilesPfad IsNot Nothing AndAlso Not objRowFilesPfad.RowState = DataRowState.Unchanged AndAlso Not objRowFilesPfad.RowState = DataRowState.Detached Then
            ' A failed update of the folder row is caught, so the invoice row is still saved.
            Try
                Using ad As New Quatero.Projektauftrag.Datenzugriff.tblAuftrag_SonstDatenTableAdapters.Auftrag_SonstDatenTableAdapter
                    ad.Update(objRowFilesPfad)
                End Using
            Catch ex As Exception

            End Try
        End If

        If objR IsNot Nothing Then

            Dim da As New Quatero.Projektauftrag.Datenzugriff.tblAuftrag_RechnungenTableAdapters.Auftrag_RechnungenTableAdapter
            da.Update(objR)
            If blnBrauchtTextRefresh Then
                ' Rebuilds the output text for this invoice, passing the print date or, when there
                ' is none, a far-future date built by DateSerial.
                Projektauftrag.AbschlagsrechnungenAusgabeBezAufbauen(CDate(IIf(Not Druckdatum.HasValue, DateSerial(2200, 31, 12), Druckdatum)), True, RechnungNr)
                ' With ClearBeforeFill off, FillRechnung reloads just this invoice into the row's
                ' table without emptying the rest of it, so the rebuilt values are read back.
                da.ClearBeforeFill = False
                da.FillRechnung(CType(objR.Table, tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable), Projektauftrag.AuftragNr, RechnungNr)
                blnBrauchtTextRefresh = False
            End If
            da = Nothing
        End If
        If Projektauftrag IsNot Nothing Then
            ' The contact name flows up to the order only when the order is in the invoice status
            ' and this instance is its current invoice.
            If Projektauftrag.AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung AndAlso Projektauftrag.AktABRechnung IsNot Nothing AndAlso Projektauftrag.AktABRechnung.Equals(Me) Then
                Projektauftrag.Sachbearbeiter = Sachbearbeiter
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the invoice-specific value from side data when one exists, otherwise the order's own
    ''' LeitwegID.
    ''' </summary>
    Public Property LeitwegID As String
        Get
            Dim objRow As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Projektauftrag.GetSonstDatenRow(60, RechnungNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.LeitwegID)
            If objRow IsNot Nothing Then
                Return objRow.Wert
            Else
                Return Projektauftrag.LeitwegID
            End If
        End Get
        Set(value As String)
            Projektauftrag.SetSonstDaten(60, RechnungNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.LeitwegID, value.ToString)
        End Set
    End Property

    Private objXRechnungMeldungen As List(Of clsPositionFehlerWarnung)

    ''' <summary>
    ''' Rebuilt on every read into the same list instance, which is cleared first. A list obtained
    ''' earlier therefore changes with each new read.
    ''' </summary>
    Public ReadOnly Property XRechnungMeldungen As List(Of clsPositionFehlerWarnung)
        Get
            If objXRechnungMeldungen Is Nothing Then
                objXRechnungMeldungen = New List(Of clsPositionFehlerWarnung)
            Else
                objXRechnungMeldungen.Clear()
            End If
            AddToXRechnungMeldungen(objXRechnungMeldungen)
            Return objXRechnungMeldungen
        End Get
    End Property

    ''' <summary>
    ''' Appends errors and warnings for electronic invoice export to L without clearing it, so a
    ''' caller can collect messages from several objects in one list.
    ''' </summary>
    Public Sub AddToXRechnungMeldungen(ByVal L As List(Of clsPositionFehlerWarnung))
        If LeitwegID = "" Then
            L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.LeitwegIDFehlt, "LeitwegID fehlt"))
        End If

        If Not Adresse1.LKZGueltig Then
            L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.LaenderKZFehlerhaft, "Ungültiges Länderkennzeichen angegeben '" & Adresse1.Land & "'"))
        End If

        If Projektauftrag.ProjektRegieVorgaben.AUFTR_SachbearbProStatus Then
            ' alles IO
        End If

        ' The contact name is required per invoice when AUFTR_SachbearbProStatus is set and on the
        ' order otherwise. A missing name adds one error and skips all phone and e-mail checks.
        If (Projektauftrag.ProjektRegieVorgaben.AUFTR_SachbearbProStatus AndAlso Sachbearbeiter = "") _
        OrElse (Not Projektauftrag.ProjektRegieVorgaben.AUFTR_SachbearbProStatus AndAlso Projektauftrag.Sachbearbeiter = "") Then
            L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.SachbearbeiterFehlerhaft, "Sachbearbeiter muß angegeben werden"))
        Else
            ' Soll Telefonnummer und eMailadresse in XRechnung übernommen werden ?
            If AuswahlSachbearbeiter Is Nothing Then
                ' With no selected address, the name is searched again as a prefix in group 4.
                ' More than one match gives the not-unique warning, but only when the company has
                ' no phone number; zero or one match gives the no-match warning. Phone and e-mail
                ' then come from the company data, as an error when missing and as a warning when
                ' used.
                Using da As New Quatero.Basis.DataSets.tblAdressenTableAdapters.AdressenTableAdapter
                    Dim dt As Quatero.Basis.DataSets.tblAdressen.AdressenDataTable = da.GetDataByGruppe_LikeSuchname(4, Sachbearbeiter & "%")
                    If dt.Rows.Count > 1 Then
                        If Firmendaten.Telefon = "" Then
                            L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.SachbearbeiterFehlerhaft, "Sachbearbeiter kann {0} Personal zugeordnet werden".Replace("{0}", "nicht eindeutig einem")))
                        End If
                    Else
                        L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.SachbearbeiterFehlerhaft, "Sachbearbeiter kann {0} Personal zugeordnet werden".Replace("{0}", "keinem")))
                    End If
                End Using
                If Firmendaten.Telefon = "" Then
                    L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.EigeneTelefonNrFehlt, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "Telefonnummer")))
                Else
                    L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.EigeneTelefonNrFehlt, "Telefonnummer der Firmendaten wird verwendet " & Firmendaten.Telefon))
                End If
                If Firmendaten.eMail = "" Then
                    L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.eMailAbsenderFehlt, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "eMail")))
                Else
                    L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.eMailAbsenderFehlt, "eMail der Firmendaten wird verwendet " & Firmendaten.eMail))
                End If
            Else
                ' With a selected address, the company data is only a fallback for a phone number
                ' or e-mail the person lacks; nothing is added when both are present.
                If AuswahlSachbearbeiter.Telefon = "" Then
                    If Firmendaten.Telefon = "" Then
                        L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.EigeneTelefonNrFehlt, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "Telefonnummer")))
                    Else
                        L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.EigeneTelefonNrFehlt, "Telefonnummer der Firmendaten wird verwendet " & Firmendaten.Telefon))
                    End If
                End If
                If AuswahlSachbearbeiter.eMail = "" Then
                    If Firmendaten.eMail = "" Then
                        L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.eMailAbsenderFehlt, "In den Firmendaten wurde keine {0} angegeben".Replace("{0}", "eMail")))
                    Else
                        L.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.eMailAbsenderFehlt, "eMail der Firmendaten wird verwendet " & Firmendaten.eMail))
                    End If
                End If
            End If
        End If
        ' The ship-to address, when the order has one, adds its own messages to the same list.
        Dim obj As clsAuftragAdresse = Projektauftrag.ZUGFeRD_ShipToAdresse
        If obj IsNot Nothing Then
            obj.AddToXRechnungenMeldungen(L)
        End If
    End Sub

End Class
