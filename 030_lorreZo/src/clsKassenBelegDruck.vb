' Collects one till receipt and turns it into a List & Label print job: a DataSet of header,
' positions and customer address, plus a set of report variables for payments, TSE security data,
' customer card points, vouchers, company data and footer text. The caller first fixes till and
' receipt number through a constructor or AusgabeKassenBeleg. The base class then calls GetDataSet
' or GetDesignDataSet, and both run LoadDaten. While the report prints, the LLDefineField and
' LLDefineVariable hooks copy the current position's values into fields. The after-output hooks
' write the payment time back through the adapter and DataSet that LoadDaten left in objDS and
' objDAKassenBelege, so LoadDaten must have run before them.
Option Compare Text

Imports Quatero.Basis.DataSets.tblAuftrag_Formular_NeuTableAdapters
Imports combit.ListLabel25
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports LiBraS.Artikel.Datenzugriff
Imports Quatero.Basis

Imports System.IO
Imports System.Text
Imports Belletra.Basis.Variables
Imports PrinterAPILibrary
Imports Quatero.Basis.Registry
Imports Belletra.Basis


''' <summary>
''' Receipt printer built on clsDruckvorlage. The instance carries state between LoadDaten and the
''' after-output hooks, so one instance serves one receipt at a time.
''' </summary>
Public Class clsKassenBelegDruck
    Inherits clsDruckvorlage
    'Diese Klasse erzeugt einen Kassenbeleg
    Private strAbsenderSichtfenster As String
    ''' <summary>
    ''' Large header text, printed as Anschrift.GrosserKopf. LoadDaten reads it from the registry
    ''' only while it is empty, so a value set once stays for later calls on the same instance. In
    ''' demo mode it is replaced by the demo notice.
    ''' </summary>
    Private strGroßerKopf As String
    Private blnRemissionDruck As Boolean = False
    ''' <summary>
    ''' This field and the Akt fields below hold the values of the position currently being printed.
    ''' They are overwritten by LLDefineField and LLDefineVariable for each record, so they are only
    ''' meaningful during printing.
    ''' </summary>
    Private intAktArtikelident As Int32 = 0
    ''' <summary>
    ''' Receipt and till number that identify the receipt. The constructors or AusgabeKassenBeleg
    ''' set them, and LoadDaten overwrites them with the keys it actually loaded.
    ''' </summary>
    Private intBelegNr As Int64
    Private intKassenNr As Integer
    ''' <summary>
    ''' Becomes the default value, 1 or 0, of the Fachbuch column that LoadDaten appends to the
    ''' Details table.
    ''' </summary>
    Private blnFachbuch As Boolean
    Private intLfdNr As Int64
    Private dblAktRabatt As Double
    Private dblAktMenge As Double
    Private dblAktPartie As Double
    Private dblAktEinzelpreis As Double
    Private dblAktMWSTSatz As Double
    Private intAktMWSTIdent As Integer
    Private objDruckOptionen As clsBestDruckOptionen
    ''' <summary>
    ''' Customer keys read from the Vorgang row. The address table is queried only when both are
    ''' greater than zero; otherwise a blank row with Nummer 0 is used.
    ''' </summary>
    Private intAdrNummer As Integer
    Private intAdrGruppe As Integer
    Private objKundenAdresse As DataTable
    ''' <summary>
    ''' Kept after LoadDaten because updateZahlungszeit derives its UPDATE command from this
    ''' adapter's SELECT on KassenBelege.
    ''' </summary>
    Private objDAKassenBelege As SqlDataAdapter
    Private objDAKassenVorgänge As SqlDataAdapter
    Private objDAKassenZahlungen As SqlDataAdapter
    Private objDAAdresse As SqlDataAdapter
    ''' <summary>
    ''' Replaced by a new DataSet in LoadDaten. Before that, the design path briefly uses it to find
    ''' the newest receipt.
    ''' </summary>
    Private objDS As New DataSet

    Public Property DateinameFussdatei As String
    Public Property DateinameKopfdatei As String

    'Neue Eigenschaften für die Formularauswahl
    Public Property BelegVorlage As KassenBelegeVorlage
    Public Property PDFMode As Boolean = False

    ''' <summary>
    ''' Set by LoadDaten from the card payment rows. DruckerHaendlerBelegEcCash reads both and then
    ''' clears them, so each merchant slip prints once.
    ''' </summary>
    Public Property Haendlerbelegdrucken As Boolean = False
    Public Property HaendlerbelegContent As String = ""
    ''' <summary>
    ''' When True and the optional merchant slip setting is on, the payment row's optional flag
    ''' decides whether the merchant slip prints.
    ''' </summary>
    Public Property DruckAusKassiervorgang As Boolean = False

    Private m_DruckerName As String
    Private m_AdresseDruckenErzwingen As Boolean = False

    ''' <summary>
    ''' An empty or unset name makes LoadDaten fall back to the configured receipt printer and then
    ''' to the system default printer. For A4 and A5 templates LoadDaten replaces it with the
    ''' closing-report printer.
    ''' </summary>
    Public Property DruckerName As String
        Get
            Return m_DruckerName
        End Get
        Set(value As String)
            m_DruckerName = value
        End Set
    End Property

    ''' <summary>
    ''' Forces Kunde.AdresseDrucken to True, except when the customer record no longer exists.
    ''' </summary>
    Public Property AdresseDruckenErzwingen As Boolean
        Get
            Return m_AdresseDruckenErzwingen
        End Get
        Set(value As Boolean)
            m_AdresseDruckenErzwingen = value
        End Set
    End Property

    ''' <summary>
    ''' Result of GetGutscheinMitRestBetrag. The default value, with GutscheinNr 0 and Restwert 0,
    ''' means that no voucher with a remaining value was found.
    ''' </summary>
    Private Structure GutscheinRestwert
        Public GutscheinNr As Long
        Public Restwert As Double
    End Structure


    ''' <summary>
    ''' Runs the base handling first, then copies the values of known names into the position
    ''' fields. Unlike LLDefineField there is no DBNull check here, and Details.MWST goes into the
    ''' rate field rather than the ident field.
    ''' </summary>
    Friend Overrides Sub LLDefineVariable(sender As Object, e As AutoDefineElementEventArgs)
        MyBase.LLDefineVariable(sender, e)

        Select Case e.Name
            Case "Details.Artikelident"
                intAktArtikelident = e.Value
            Case "Details.Rabatt"
                dblAktRabatt = e.Value
            Case "Details.Menge"
                dblAktMenge = e.Value
            Case "Details.Partie"
                dblAktPartie = e.Value
            Case "Details.Einzelpreis"
                dblAktEinzelpreis = e.Value
            Case "Details.MWST"
                dblAktMWSTSatz = e.Value
            Case "Details.LfdNr"
                intLfdNr = e.Value
        End Select
    End Sub

    ''' <summary>
    ''' Runs for each field of each printed record. DBNull becomes 0 before assignment, so numeric
    ''' fields never receive DBNull. Details.VK feeds the unit price, Details.MWSTsatz feeds the
    ''' rate and Details.MWST feeds the tax ident.
    ''' </summary>
    Friend Overrides Sub LLDefineField(sender As Object, e As AutoDefineElementEventArgs)
        ' The debug output sits in a Try so that a value that cannot be concatenated never stops
        ' field definition.
        Try
            Debug.Print("DefineField " & e.Name & "=" & IIf(IsDBNull(e.Value), 0, e.Value))
        Catch ex As Exception

        End Try

        MyBase.LLDefineField(sender, e)
        Select Case e.Name
            Case "Details.Artikelident"
                intAktArtikelident = IIf(IsDBNull(e.Value), 0, e.Value)
            Case "Details.Rabatt"
                dblAktRabatt = IIf(IsDBNull(e.Value), 0, e.Value)
            Case "Details.Menge"
                dblAktMenge = IIf(IsDBNull(e.Value), 0, e.Value)
            Case "Details.VK"
                dblAktEinzelpreis = IIf(IsDBNull(e.Value), 0, e.Value)
            Case "Details.MWSTsatz"
                dblAktMWSTSatz = IIf(IsDBNull(e.Value), 0, e.Value)
            Case "Details.MWST"
                intAktMWSTIdent = IIf(IsDBNull(e.Value), 0, e.Value)
            Case "Details.LfdNr"
                intLfdNr = IIf(IsDBNull(e.Value), 0, e.Value)
        End Select
    End Sub

    ''' <summary>
    ''' Supplies designer help texts for the computed price and purchase-price variables. Names that
    ''' are not listed keep whatever the base handler set.
    ''' </summary>
    Friend Overrides Sub LLVariableHilfe(sender As Object, e As VariableHelpTextEventArgs)
        MyBase.LLVariableHilfe(sender, e)
        Select Case e.Name
            Case "VK0.Brutto"
                e.HelpText = "Summe VK der Artikel ohne MwSt"
            Case "VK1.Brutto"
                e.HelpText = "Summe VK der Artikel mit vollem MwSt-Satz"
            Case "VK2.Brutto"
                e.HelpText = "Summe VK der Artikel mit reduziertem MwSt-Satz"
            Case "VK.Brutto"
                e.HelpText = "Einzel VK Brutto der Position"
            Case "VK.Netto"
                e.HelpText = "Einzel VK Netto der Position auf 2 Nachkommastellen gerundet"
            Case "VK.MWST"
                e.HelpText = "Differenz aus VK Brutto-VK Netto"
            Case "VKGesamt.Brutto"
                e.HelpText = "Gesamt VK Brutto der Position"
            Case "VKGesamt.Netto"
                e.HelpText = "Gesamt VK Netto der Position auf 2 Nachkommastellen gerundet"
            Case "VKGesamt.Netto4"
                e.HelpText = "Gesamt VK Netto der Position auf 4 Nachkommastellen gerundet"
            Case "VKGesamt.MWST"
                e.HelpText = "Differenz aus VKGesamt Brutto-VKGesamt Netto"
            Case "EK.Einzelrabatt.Brutto"
                e.HelpText = "Brutto EK auf 2 Nachkommastellen gerundet"
            Case "EK.Einzelrabatt.Netto"
                e.HelpText = "Netto EK berechnet aus Brutto EK und auf 2 Nachkommastellen gerundet"
            Case "EK.Einzelrabatt.Netto4"
                e.HelpText = "Netto EK berechnet aus Brutto EK und auf 4 Nachkommastellen gerundet"
            Case "EK.Einzelrabatt.MWST"
                e.HelpText = "Differenz aus Brutto Netto"
            Case "EK.Gesamtrabatt.Brutto"
                e.HelpText = "Brutto EK für alle Artikel. Es wird erst Menge x Preis gerechnet und anschließend der EK errechnet. Auf 2 Nachkommastellen gerundet."
            Case "EK.Gesamtrabatt.Netto"
                e.HelpText = "Netto EK über Gesamtrabatt Brutto EK. Auf 2 Nachkommastellen gerundet."
            Case "EK.Gesamtrabatt.Netto4"
                e.HelpText = "Netto EK über Gesamtrabatt Brutto EK. Auf 4 Nachkommastellen gerundet"
            Case "EK.Gesamtrabatt.MWST"
                e.HelpText = "Brutto-Netto EK"
        End Select
    End Sub

    ''' <summary>
    ''' Loads the receipt chosen earlier through a constructor or AusgabeKassenBeleg.
    ''' </summary>
    Public Overrides Function GetDataSet() As DataSet
        Return LoadDaten(intKassenNr, intBelegNr)
    End Function

    ''' <summary>
    ''' Passing 0 and 0 makes LoadDaten pick the newest receipt of till 1 and treat the run as a
    ''' design run.
    ''' </summary>
    Public Overrides Function GetDesignDataSet() As DataSet
        Return LoadDaten(0, 0)
    End Function

    ''' <summary>
    ''' Only stores the keys and the Fachbuch flag; the data is loaded later, when GetDataSet calls
    ''' LoadDaten.
    ''' </summary>
    Public Sub AusgabeKassenBeleg(Belegnr As Int64, KassenNr As Int32, Fachbuch As Boolean)
        intBelegNr = Belegnr
        intKassenNr = KassenNr
        blnFachbuch = Fachbuch
    End Sub

    ''' <summary>
    ''' Builds the complete print data in a fixed order: header row, summed payments, TSE data,
    ''' template and printer choice, positions, address, payment text, voucher, table relations,
    ''' header and footer texts, and the printer file. It returns Nothing when no header row exists
    ''' for the keys, and every step after that check assumes the row is present.
    ''' </summary>
    Private Function LoadDaten(KassenNr As Integer, BelegNr As Int64) As DataSet
        Dim objVerb As New SqlConnection
        Dim objTELetztesZahlbereich As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
        Dim objBLetztesZahlbereich As Quatero.Basis.DataSets.tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
        Dim newDruckvorlage As RegistrierteDruckvorlagen.DruckFormnummern
        Dim blnMaerzStarter As Boolean = False
        Dim blnKundendatenOhneEintrag As Boolean = False
        Dim objKassenBeleg As DataTable
        'Hole die Letzten Position
        If BelegNr = 0 And KassenNr = 0 Then
            Dim daAktBeleg As SqlDataAdapter
            daAktBeleg = New SqlDataAdapter("SELECT TOP 1 BelegNr, KassenNr " _
                                       & " FROM KassenBelege Where Kassennr = 1 " _
                                       & " ORDER BY Belegnr DESC", ConnectString)
            daAktBeleg.Fill(objDS)
            intBelegNr = objDS.Tables(0).Rows(0).Item("BelegNr")
            intKassenNr = objDS.Tables(0).Rows(0).Item("KassenNr")
            blnMaerzStarter = True
        Else
            intBelegNr = BelegNr
            intKassenNr = KassenNr
        End If
        ' Vorgang is the header table name used as the data member for the report.
        DataMember = "Vorgang"
        ' A new DataSet ensures that neither the design lookup table nor tables from an earlier
        ' call end up in the result.
        objDS = New DataSet
        'Die Tabellen laden:
        objKassenBeleg = New DataTable
        ' All columns of the single header row go into the Vorgang table. Later steps read
        ' AdrNummer, AdrGruppe, ZahlungsBetrag, TransactionGuid and Zahlungszeit from it.
        objDAKassenBelege = New SqlDataAdapter("SELECT * FROM KassenBelege" _
                     & " WHERE BelegNr=" & intBelegNr.ToString & " AND KassenNr=" & intKassenNr.ToString, ConnectString)

        objDAKassenBelege.Fill(objKassenBeleg)
        objKassenBeleg.TableName = "Vorgang"
        objDS.Tables.Add(objKassenBeleg)

        ' Nothing is returned when the receipt is missing. At that point no report variable has
        ' been added yet.
        If objDS.Tables(0) Is Nothing Then Return Nothing
        If objDS.Tables(0).Rows.Count = 0 Then Return Nothing

        Dim ztab As System.Data.DataTable = New DataTable
        ' One grouped row per receipt holds the totals. For example, payment rows of 20.00 and
        ' 30.50 give Zahlung.ZahlungsBetrag 50.50. Any other row count sets all three variables to
        ' 0. This table is used only for the variables and is never added to objDS.
        objDAKassenZahlungen = New SqlDataAdapter("SELECT BelegNr, KassenNr, SUM(ZahlungsBetrag) as ZahlungsBetrag, SUM(ÜbergabeBetrag) as ÜbergabeBetrag, SUM(Rückgabebetrag) as RückgabeBetrag" _
                     & " FROM KassenZahlungen" _
                     & " WHERE Belegnr=" & intBelegNr.ToString & " AND KassenNr=" & intKassenNr.ToString _
                     & " GROUP BY Belegnr, KassenNr", ConnectString)
        objDAKassenZahlungen.Fill(ztab)
        ztab.TableName = "Zahlungen"

        If ztab IsNot Nothing AndAlso ztab.Rows.Count = 1 Then
            Dim zrow = ztab.Rows(0)
            ParentFormAusdrucke.objLL.Variables.Add("Zahlung.ZahlungsBetrag", zrow.Item("Zahlungsbetrag"))
            ParentFormAusdrucke.objLL.Variables.Add("Zahlung.ÜbergabeBetrag", zrow.Item("ÜbergabeBetrag"))
            ParentFormAusdrucke.objLL.Variables.Add("Zahlung.Rückgabebetrag", zrow.Item("Rückgabebetrag"))
        Else
            ParentFormAusdrucke.objLL.Variables.Add("Zahlung.ZahlungsBetrag", 0)
            ParentFormAusdrucke.objLL.Variables.Add("Zahlung.ÜbergabeBetrag", 0)
            ParentFormAusdrucke.objLL.Variables.Add("Zahlung.Rückgabebetrag", 0)
        End If


        'Kassen-Sicherheitsdaten hinzufügen:
        Dim daKasseTSE As New tblKasse_TSE_DatenTableAdapters.Kasse_TSE_DatenTableAdapter
        Dim rowTSE As tblKasse_TSE_Daten.Kasse_TSE_DatenRow = Nothing
        Dim tableTSE As tblKasse_TSE_Daten.Kasse_TSE_DatenDataTable = Nothing

        ' Starts as an empty transaction, so the variable is never Nothing, even when no TSE data
        ' is found.
        Dim ftaSignatur = New Belletra.POS.FiskalyConnector.Datenklassen.FiskalyTransaction

        ' TSE data is looked up only when the feature is active and the receipt has a transaction
        ' GUID. The lookup order is: the local table first, then the remote service with the
        ' configured TSS version, then the other version. A fetched transaction is saved locally
        ' and the saved row is used from then on.
        If GlobalVar.KassenSichV_Aktiv Then
            Dim TransaktionsGuid As String = objKassenBeleg.Rows(0)("TransactionGuid").ToString
            If TransaktionsGuid IsNot Nothing AndAlso TransaktionsGuid.Trim <> "" Then
                Try
                    tableTSE = daKasseTSE.GetDataByBelegDaten(intKassenNr, intBelegNr, TransaktionsGuid)
                    ' First throws on an empty table, and the Catch leaves rowTSE as Nothing,
                    ' which triggers the remote lookup.
                    rowTSE = tableTSE.First
                Catch
                End Try
                If rowTSE Is Nothing Then
                    'aus Fiskaly beziehen:
                    Dim tssVersion As GlobaleVariablen.TssVersionType = GlobalVar.Fiskaly_TssVersion
                    ftaSignatur = Belletra.POS.FiskalyConnector.FiskalyClient.getFiskalyClient(tssVersion).GetTransaction(TransaktionsGuid, GlobalVar.Fiskaly_TssID)
                    If ftaSignatur Is Nothing Then
                        'zweiter Fiskaly-Versuch mit anderer Version:
                        If GlobalVar.Fiskaly_TssVersion = GlobaleVariablen.TssVersionType.TssVersionV1 Then
                            tssVersion = GlobaleVariablen.TssVersionType.TssVersionV2
                        Else
                            tssVersion = GlobaleVariablen.TssVersionType.TssVersionV1
                        End If
                        ftaSignatur = Belletra.POS.FiskalyConnector.FiskalyClient.getFiskalyClient(tssVersion).GetTransaction(TransaktionsGuid, GlobalVar.Fiskaly_TssID)
                    End If
                    If ftaSignatur Is Nothing Then
                        'als wirklich keine Sicherheitsdaten vorhanden:
                        ftaSignatur = New Belletra.POS.FiskalyConnector.Datenklassen.FiskalyTransaction
                    Else
                        'aus Fiskaly bezogene Sicherheitsdaten zwischenspeichern
                        rowTSE = Belletra.POS.FiskalyConnector.FiskalyClient.getFiskalyClient(tssVersion).SaveTransactionToDB(intKassenNr, intBelegNr, ftaSignatur)
                    End If
                End If
            End If
        End If
        ' Tells the template whether to show the security block at all. InsertKassenSichV_Daten
        ' defines the same variable names in both cases, so the template can always reference
        ' them.
        If rowTSE Is Nothing Then
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.DatenAnzeigen", False)
        Else
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.DatenAnzeigen", True)
        End If
        InsertKassenSichV_Daten(rowTSE)


        ' The template number follows the requested layout; it may be recomputed after a
        ' paper-size switch below.
        newDruckvorlage = getVorlage(Me.BelegVorlage)


        ' Printer fallback chain: the explicitly passed name, then the configured receipt printer,
        ' then the default printer of a new PrintDocument.
        If Trim(DruckerName) = "" Then
            DruckerName = Belletra.Basis.Variables.GlobalVar.Bondrucker
            If Trim(DruckerName) = "" Then
                Dim objDrDocument As New System.Drawing.Printing.PrintDocument
                DruckerName = objDrDocument.PrinterSettings.PrinterName
            End If
        End If


        ' A4 and A5 receipts always go to the closing-report printer. If that printer is not
        ' configured, List & Label shows its print options so the user can choose a printer.
        Select Case Me.BelegVorlage
            Case KassenBelegeVorlage.A4, KassenBelegeVorlage.A5
                DruckerName = GlobalVar.KassenAbschlussDrucker
                If UtilString.IsStringLeer(m_DruckerName) Then
                    Me.ParentFormAusdrucke.objLL.AutoShowPrintOptions = True
                Else
                    Me.ParentFormAusdrucke.objLL.AutoShowPrintOptions = False
                End If

        End Select

        ' Page settings for the chosen printer, used only to read its default paper name.
        Dim pag As New System.Drawing.Printing.PageSettings()

        pag.PrinterSettings.PrinterName = DruckerName

        'Formatdatei für das Eigene Kassierjournal
        If Not GlobalVar.RemoteDruckerAktiv Then
            If Not blnMaerzStarter Then
                If (newDruckvorlage = RegistrierteDruckvorlagen.DruckFormnummern.KassenBelegeDruck) Then
                    ' Reading the paper size can throw for a printer name that cannot be resolved.
                    ' In that case the settings fall back to a fresh PageSettings for the default
                    ' printer.
                    Try
                        If pag.PrinterSettings.DefaultPageSettings.PaperSize.PaperName = "A4" Then


                        End If
                    Catch ex As Exception
                        pag = New System.Drawing.Printing.PageSettings()
                    End Try
                    ' Under Option Compare Text the paper name comparison ignores case. For
                    ' example, a printer whose default paper is A5 switches BelegVorlage to A5,
                    ' which gives the number KassenBelegeDruck_A5 and the file KassenbelegA5.LST,
                    ' but only when switching is enabled.
                    If Quatero.Basis.App.Softwarehaus = 1 Then
                        If pag.PrinterSettings.DefaultPageSettings.PaperSize.PaperName = "A4" Then
                            If Variables.GlobalVar.Kasse_BonDruck_NoPageFormat_SwitchingEnabled Then
                                BelegVorlage = KassenBelegeVorlage.A4
                            End If
                        ElseIf pag.PrinterSettings.DefaultPageSettings.PaperSize.PaperName = "A5" Then
                            If Variables.GlobalVar.Kasse_BonDruck_NoPageFormat_SwitchingEnabled Then
                                BelegVorlage = KassenBelegeVorlage.A5
                            End If
                        ElseIf pag.PrinterSettings.DefaultPageSettings.PaperSize.PaperName = "A6" Then
                            If Variables.GlobalVar.Kasse_BonDruck_NoPageFormat_SwitchingEnabled Then
                                BelegVorlage = KassenBelegeVorlage.A6
                            End If
                        End If
                    End If

                    ' Form number, format file and List & Label project file are all reset, so
                    ' they match a template that may have just been switched.
                    newDruckvorlage = getVorlage(Me.BelegVorlage)
                    Me.FormNummer = newDruckvorlage
                    ParentFormAusdrucke.AktDruckvorlage.Formatdatei = getVorlagePfad(Me.BelegVorlage, blnMaerzStarter)
                    Me.Formatdatei = getVorlagePfad(Me.BelegVorlage, blnMaerzStarter)
                    ParentFormAusdrucke.objLL.AutoProjectFile = ParentFormAusdrucke.ProgVars.GetDateinameAllgemein(Me.Formatdatei)
                End If
            End If

        End If

        ' Loads the form record for the template and variant. If none exists, it is created with
        ' default settings and then reloaded by FormNummer. Rows(0) is read afterwards without a
        ' further check.
        objBLetztesZahlbereich = objTELetztesZahlbereich.GetDataBy(newDruckvorlage, Me.VorlageNr)


        If objBLetztesZahlbereich.Rows.Count = 0 Then
            Me.CreateFormulartyp(getVorlage(BelegVorlage), _
                                 "Kasse.Kassenbeleg", getVorlagePfad(BelegVorlage, True), LlProject.List)
            objBLetztesZahlbereich = objTELetztesZahlbereich.GetDataBy(Me.FormNummer, Me.VorlageNr)

        End If


        ' The sender line of the form record is kept in strAbsenderSichtfenster.
        With TryCast(objBLetztesZahlbereich.Rows(0), tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow)
            strAbsenderSichtfenster = .Absender
        End With

        objVerb.ConnectionString = ConnectString
        objVerb.Open()


        'Tabelle für die Details:
        Dim objKassenDetails As DataTable
        objKassenDetails = New DataTable
        ' Positions are ordered by LfdNummer. With Softwarehaus 1, the right outer join keeps
        ' positions that have no article and adds EigeneArtikelNummer, which is an empty string
        ' when no article matches.
        If Quatero.Basis.App.Softwarehaus = 1 Then
            objDAKassenVorgänge = New SqlDataAdapter("SELECT KassenVorgänge.*, isnull(Artikel.EigeneArtikelNummer,'') as EigeneArtikelNummer" _
                    & " FROM Artikel RIGHT OUTER JOIN KassenVorgänge ON Artikel.Artikelident = KassenVorgänge.ArtikelIdent" _
                    & " WHERE BelegNr=" & intBelegNr.ToString & " AND KassenNr=" & intKassenNr.ToString & _
                    " ORDER BY LfdNummer ASC", ConnectString)
        Else
            objDAKassenVorgänge = New SqlDataAdapter("SELECT KassenVorgänge.*" _
                    & " FROM KassenVorgänge WHERE BelegNr=" & intBelegNr.ToString & " AND KassenNr=" & intKassenNr.ToString & _
                    " ORDER BY LfdNummer ASC", ConnectString)
        End If

        objDAKassenVorgänge.Fill(objKassenDetails)
        objKassenDetails.TableName = "Details"
        objDS.Tables.Add(objKassenDetails)



        'Adressendaten:
        Try
            If Not IsDBNull(objDS.Tables(0).Rows(0).Item("AdrNummer")) Then
                intAdrNummer = objDS.Tables(0).Rows(0).Item("AdrNummer")
                If Not IsDBNull(objDS.Tables(0).Rows(0).Item("AdrGruppe")) Then
                    intAdrGruppe = objDS.Tables(0).Rows(0).Item("AdrGruppe")
                Else
                    objDS.Tables(0).Rows(0).Item("AdrGruppe") = 0
                End If
            Else
                objDS.Tables(0).Rows(0).Item("AdrNummer") = 0
                objDS.Tables(0).Rows(0).Item("AdrGruppe") = 0
            End If

        Catch ex As Exception
            If System.Diagnostics.Debugger.IsAttached Then
                MsgBox("Fehler beim lesen der Adresse" & vbCrLf & ex.Message)
            End If
        End Try


        Dim objKundenAdresse As DataTable
        objKundenAdresse = New DataTable
        ' Both query variants return the same column list; outside Softwarehaus 1, KundenKartenNr
        ' and UmsatzSteuerID are empty strings. Without a customer, a constant blank row stands
        ' in.
        If intAdrNummer > 0 AndAlso intAdrGruppe > 0 Then
            Try
                If Quatero.Basis.App.Softwarehaus = 1 Then
                    objDAAdresse = New SqlDataAdapter("SELECT isnull(Nummer,0) as Nummer, isnull(Gruppe,0) as Gruppe, Anrede, Suchname, Name1, Name2, Name3, zuHänden, PLZ, Ort, Strasse, Land, isnull(KundenKartenNr,'') as KundenKartenNr, UmsatzSteuerID" _
                        & " FROM Adressen WHERE Nummer=" & intAdrNummer.ToString & " AND Gruppe=" & intAdrGruppe.ToString, ConnectString)
                Else
                    objDAAdresse = New SqlDataAdapter("SELECT isnull(Nummer,0) as Nummer, isnull(Gruppe,0) as Gruppe, Anrede, Suchname, Name1, Name2, Name3, zuHänden, PLZ, Ort, Strasse, Land, '' as KundenKartenNr, '' as UmsatzSteuerID" _
                        & " FROM Adressen WHERE Nummer=" & intAdrNummer.ToString & " AND Gruppe=" & intAdrGruppe.ToString, ConnectString)
                End If
            Catch ex As Exception
                objDAAdresse = New SqlDataAdapter("SELECT isnull(Nummer,0) as Nummer, isnull(Gruppe,0) as Gruppe, Anrede, Suchname, Name1, Name2, Name3, zuHänden, PLZ, Ort, Strasse, Land, '' as KundenKartenNr, '' as UmsatzSteuerID" _
                        & " FROM Adressen WHERE Nummer=" & intAdrNummer.ToString & " AND Gruppe=" & intAdrGruppe.ToString, ConnectString)
            End Try

        Else
            '0 keine Kundennummer vorhanden
            objDAAdresse = New SqlDataAdapter("SELECT 0 as Nummer, Convert(tinyint,0) as Gruppe, '' as Anrede, '' as Suchname, '' as Name1, " _
                                              & "'' as Name2, '' as Name3, '' as zuHänden, '' as PLZ, '' as Ort, '' as Strasse, '' as Land, '' as KundenKartenNr, '' as UmsatzSteuerID", ConnectString)
        End If
        objDAAdresse.Fill(objKundenAdresse)
        ' An empty result means the address referenced by the receipt no longer exists. A blank
        ' row that carries the stored number and group keeps the header-to-address relation valid,
        ' and the flag set here suppresses printing of the address.
        If objKundenAdresse Is Nothing OrElse objKundenAdresse.Rows Is Nothing OrElse objKundenAdresse.Rows.Count <= 0 OrElse objKundenAdresse.Rows(0) Is Nothing Then
            '21.01.2022 Wenn Kunde gelöscht wurde, dem der Beleg zugeordnet ist:
            objDAAdresse = New SqlDataAdapter("SELECT " & intAdrNummer.ToString & " as Nummer, Convert(tinyint," & intAdrGruppe.ToString & ") as Gruppe, '' as Anrede, '' as Suchname, '' as Name1, " _
                                             & "'' as Name2, '' as Name3, '' as zuHänden, '' as PLZ, '' as Ort, '' as Strasse, '' as Land, '' as KundenKartenNr, '' as UmsatzSteuerID", ConnectString)
            objDAAdresse.Fill(objKundenAdresse)
            blnKundendatenOhneEintrag = True
        End If
        objKundenAdresse.TableName = "Kundenadresse"
        objDS.Tables.Add(objKundenAdresse)
        ' Each Kunde variable comes from the single address row, which exists in every case at
        ' this point.
        ParentFormAusdrucke.objLL.Variables.Add("Kunde.Nummer", objKundenAdresse.Rows(0).Item("Nummer"))
        ParentFormAusdrucke.objLL.Variables.Add("Kunde.Gruppe", objKundenAdresse.Rows(0).Item("Gruppe"))
        ParentFormAusdrucke.objLL.Variables.Add("Kunde.Anrede", objKundenAdresse.Rows(0).Item("Anrede"))
        ParentFormAusdrucke.objLL.Variables.Add("Kunde.Suchname", objKundenAdresse.Rows(0).Item("Suchname"))
        ParentFormAusdrucke.objLL.Variables.Add("Kunde.Name1", objKundenAdresse.Rows(0).Item("Name1"))
        ParentFormAusdrucke.objLL.Variables.Add("Kunde.Name2", objKundenAdresse.Rows(0).Item("Name2"))
        ParentFormAusdrucke.objLL.Variables.Add("Kunde.Name3", objKundenAdresse.Rows(0).Item("Name3"))
        ParentFormAusdrucke.objLL.Variables.Add("Kunde.zuHänden", objKundenAdresse.Rows(0).Item("zuHänden"))
        ParentFormAusdrucke.objLL.Variables.Add("Kunde.PLZ", objKundenAdresse.Rows(0).Item("PLZ"))
        ParentFormAusdrucke.objLL.Variables.Add("Kunde.Ort", objKundenAdresse.Rows(0).Item("Ort"))
        ParentFormAusdrucke.objLL.Variables.Add("Kunde.Strasse", objKundenAdresse.Rows(0).Item("Strasse"))
        ParentFormAusdrucke.objLL.Variables.Add("Kunde.Land", objKundenAdresse.Rows(0).Item("Land"))
        ParentFormAusdrucke.objLL.Variables.Add("Kunde.KundenKartenNr", objKundenAdresse.Rows(0).Item("KundenKartenNr"))
        ParentFormAusdrucke.objLL.Variables.Add("Kunde.KundenKartePunkteAnzeigen", Belletra.Basis.Variables.GlobalVar.KundenkartenPunkte_Aktiv)
        '24.02.2021 UstID steuerbar:
        If Belletra.Basis.Variables.GlobalVar.Kasse_Adresse_UstID_Drucken Then
            ParentFormAusdrucke.objLL.Variables.Add("Kunde.UmsatzsteuerID", objKundenAdresse.Rows(0).Item("UmsatzSteuerID"))
        Else
            ParentFormAusdrucke.objLL.Variables.Add("Kunde.UmsatzsteuerID", "")
        End If

        ' The decision order is: missing customer gives False, forced gives True, the always-print
        ' setting gives True, otherwise the payment amount must exceed the limit. For example,
        ' with a limit of 250, a ZahlungsBetrag of 300 prints the address, while exactly 250 does
        ' not. A null amount counts as 0.
        Dim blAdresseDrucken As Boolean
        If blnKundendatenOhneEintrag Then
            blAdresseDrucken = False
        Else
            If Me.AdresseDruckenErzwingen Then
                blAdresseDrucken = True
            Else
                If Belletra.Basis.Variables.GlobalVar.Kasse_Quittung_Adresse Then
                    blAdresseDrucken = True
                Else
                    Try
                        blAdresseDrucken = (Quatero.Basis.Datentypen.UtilDouble.NZ(objKassenBeleg.Rows(0).Item("ZahlungsBetrag"), 0) > GlobalVar.Kasse_AdrGrenzBetrag)
                    Catch ex As Exception
                        blAdresseDrucken = False
                    End Try
                End If

            End If
        End If

        ParentFormAusdrucke.objLL.Variables.Add("Kunde.AdresseDrucken", blAdresseDrucken)
        ' Points are fetched only for a non-empty card number while points are active. Offline,
        ' they are summed locally with quotes in the card number doubled. If no point rows exist,
        ' the sum is DBNull, CDbl throws and the variable becomes "0". Online, the value comes
        ' from getPunktestandOnline.
        If Not IsDBNull(objKundenAdresse.Rows(0).Item("KundenKartenNr")) AndAlso objKundenAdresse.Rows(0).Item("KundenKartenNr") <> "" AndAlso Belletra.Basis.Variables.GlobalVar.KundenkartenPunkte_Aktiv Then
            If Belletra.Basis.Variables.GlobalVar.Filialmodul_KundenkartenPunkte_Offline Then
                Dim strKK As String = CStr(objKundenAdresse.Rows(0).Item("KundenKartenNr"))
                Dim daKKPunkte As DataTable = SqlConnect.GetData("SELECT SUM(Punkte) as PunkteGesamt FROM Kundenkarten_Punkte WHERE KundenKartenNr='" & Replace(strKK, "'", "''") & "'")
                If daKKPunkte IsNot Nothing AndAlso daKKPunkte.Rows IsNot Nothing AndAlso daKKPunkte.Rows.Count > 0 Then
                    Try
                        ParentFormAusdrucke.objLL.Variables.Add("Kunde.KundenKartePunkte", CStr(CDbl(daKKPunkte.Rows(0).Item("PunkteGesamt"))))
                    Catch ex As Exception
                        ParentFormAusdrucke.objLL.Variables.Add("Kunde.KundenKartePunkte", "0")
                    End Try

                Else
                    ParentFormAusdrucke.objLL.Variables.Add("Kunde.KundenKartePunkte", "0")
                End If
            Else
                ParentFormAusdrucke.objLL.Variables.Add("Kunde.KundenKartePunkte", Belletra.Basis.KundenKartenPunkte.getPunktestandOnline(CStr(objKundenAdresse.Rows(0).Item("KundenKartenNr"))))
            End If
        Else
            ParentFormAusdrucke.objLL.Variables.Add("Kunde.KundenKartePunkte", "0")
        End If

        ParentFormAusdrucke.objLL.Variables.Add("Vorgaben.Quittungstext_Header", Belletra.Basis.Variables.GlobalVar.Kasse_Quittungstext_Header)

        'Die Zahlungsdaten
        'Ermittle den Namen der Karte und Lade die Zahlungsdaten
        Dim objKassenZahlung As DataTable
        Dim strZahlArtText As String = ""
        objKassenZahlung = New DataTable
        objDAKassenZahlungen = New SqlDataAdapter("SELECT * FROM KassenZahlungen" _
                     & " WHERE Belegnr=" & intBelegNr.ToString & " AND KassenNr=" & intKassenNr.ToString, ConnectString)
        objDAKassenZahlungen.Fill(objKassenZahlung)
        If Belletra.Basis.Variables.GlobalVar.Kasse_EasyZVT_ZahlungsDatenDrucken Then
            ParentFormAusdrucke.objLL.Variables.Add("Zahlung.Zahlungsdatendrucken", True)
        End If
        ' A single payment gives "Zahlung: " plus the payment type name. Several payments give a
        ' "Zahlungen:" line and then one line per type, with its handover amount in two decimals
        ' and the house currency, where EUR is shown as €. A later row whose type name already
        ' appears in the text is skipped, so its amount is not listed.
        If objKassenZahlung IsNot Nothing AndAlso objKassenZahlung.Rows.Count > 0 Then
            For i = 0 To objKassenZahlung.Rows.Count - 1
                If strZahlArtText = "" Then
                    If objKassenZahlung.Rows.Count > 1 Then
                        strZahlArtText = "Zahlungen:" & vbCrLf & CType(UtilInt.NZ(objKassenZahlung.Rows(i).Item("ZahlungsArt"), 0), KasseEnums.eZahlungsArten).ToString & " " _
                        & Format(objKassenZahlung.Rows(i).Item("ÜbergabeBetrag"), "0.00") & " " & Replace(Belletra.Basis.Variables.GlobalVar.HausWährung, "EUR", "€")
                    Else
                        strZahlArtText = "Zahlung: " & CType(UtilInt.NZ(objKassenZahlung.Rows(i).Item("ZahlungsArt"), 0), KasseEnums.eZahlungsArten).ToString
                    End If
                Else
                    If Not strZahlArtText.Contains(CType(UtilInt.NZ(objKassenZahlung.Rows(i).Item("ZahlungsArt"), 0), KasseEnums.eZahlungsArten).ToString) Then
                        strZahlArtText = strZahlArtText & vbCrLf & CType(UtilInt.NZ(objKassenZahlung.Rows(i).Item("ZahlungsArt"), 0), KasseEnums.eZahlungsArten).ToString & " " _
                        & Format(objKassenZahlung.Rows(i).Item("ÜbergabeBetrag"), "0.00") & " " & Replace(Belletra.Basis.Variables.GlobalVar.HausWährung, "EUR", "€")
                    End If
                End If
                ' The merchant slip content comes from the last row that has one. When printing
                ' from checkout with the optional setting on, the slip prints only if that row's
                ' optional flag is not set; otherwise it always prints. The print text variable is
                ' added once per row.
                If Belletra.Basis.Variables.GlobalVar.Kasse_EasyZVT_ZahlungsDatenDrucken Then
                    If Not UtilString.IsStringLeer(objKassenZahlung.Rows(i).Item("Easyzvt_Haendlerbeleg")) Then
                        HaendlerbelegContent = objKassenZahlung.Rows(i).Item("Easyzvt_Haendlerbeleg").ToString
                        If DruckAusKassiervorgang And Belletra.Basis.Variables.GlobalVar.Kasse_EasyZVT_HaendlerbelegOptional Then
                            Haendlerbelegdrucken = Not UtilBool.NZ(objKassenZahlung.Rows(i).Item("Easyzvt_HaendlerbelegOptional"), False)
                        Else
                            Haendlerbelegdrucken = True
                        End If
                    End If
                    If Not UtilString.IsStringLeer(objKassenZahlung.Rows(i).Item("Easyzvt_Drucktext")) Then
                        ParentFormAusdrucke.objLL.Variables.Add("Zahlung.Easyzvt_Drucktext", objKassenZahlung.Rows(i).Item("Easyzvt_Drucktext"))
                    Else
                        ParentFormAusdrucke.objLL.Variables.Add("Zahlung.Easyzvt_Drucktext", "")
                    End If
                Else
                    ParentFormAusdrucke.objLL.Variables.Add("Zahlung.Zahlungsdatendrucken", False)
                    ParentFormAusdrucke.objLL.Variables.Add("Zahlung.Easyzvt_Drucktext", "")
                End If
            Next
        Else
            ParentFormAusdrucke.objLL.Variables.Add("Zahlung.Zahlungsdatendrucken", False)
            ParentFormAusdrucke.objLL.Variables.Add("Zahlung.Easyzvt_Drucktext", "")
        End If
        ParentFormAusdrucke.objLL.Variables.Add("Vorgang.ZahlungsArtText", strZahlArtText)


        'Lade den Gutschein mit Restwert:
        Dim temp = Me.GetGutscheinMitRestBetrag(objKassenDetails)
        If temp.GutscheinNr > 0 Then
            ParentFormAusdrucke.objLL.Variables.Add("GutscheinMitRestBetrag", temp.GutscheinNr.ToString)
        Else
            ParentFormAusdrucke.objLL.Variables.Add("GutscheinMitRestBetrag", "")
        End If
        ParentFormAusdrucke.objLL.Variables.Add("GutscheinRestbetrag", temp.Restwert)

        'Paramater ob die Gutschein Zusammensetzung tatsächlich online geliefert wird
        If Quatero.Basis.App.Softwarehaus = 1 And Not Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline Then
            ParentFormAusdrucke.objLL.Variables.Add("GutscheinOnline", True)
        Else
            ParentFormAusdrucke.objLL.Variables.Add("GutscheinOnline", False)
        End If

        ' A column with a default value gives every Details row the same Fachbuch value, 1 or 0,
        ' for this receipt.
        Dim newColumn As New DataColumn("Fachbuch", System.Type.GetType("System.Int32"))

        If blnFachbuch Then
            newColumn.DefaultValue = 1
        Else
            newColumn.DefaultValue = 0
        End If

        objDS.Tables("Details").Columns.Add(newColumn)
        ' The header is linked to the positions by BelegNr and by KassenNr, and the address is
        ' linked to the header by Nummer and Gruppe. The rules are set to None, so nothing
        ' cascades. Because constraints are enforced, a child value without a matching parent
        ' would throw; the 0 defaults and the blank address rows above exist so that the address
        ' links always find a parent.
        Dim ParentColumn As DataColumn = objDS.Tables("Vorgang").Columns("BelegNr")
        Dim ParentColumn2 As DataColumn = objDS.Tables("Vorgang").Columns("KassenNr")
        Dim ParentColumn3 As DataColumn = objDS.Tables("Kundenadresse").Columns("Nummer")
        Dim ParentColumn4 As DataColumn = objDS.Tables("Kundenadresse").Columns("Gruppe")

        Dim ChildColumn As DataColumn = objDS.Tables("Details").Columns("BelegNr")
        Dim ChildColumn2 As DataColumn = objDS.Tables("Details").Columns("KassenNr")
        Dim ChildColumn3 As DataColumn = objDS.Tables("Vorgang").Columns("AdrNummer")
        Dim ChildColumn4 As DataColumn = objDS.Tables("Vorgang").Columns("AdrGruppe")

        Dim fk As ForeignKeyConstraint
        fk = New ForeignKeyConstraint("FKConstraint", ParentColumn, ChildColumn)
        fk.DeleteRule = Rule.None
        fk.UpdateRule = Rule.None
        fk.AcceptRejectRule = AcceptRejectRule.None
        objDS.Tables("Details").Constraints.Add(fk)

        Dim fk2 As ForeignKeyConstraint
        fk2 = New ForeignKeyConstraint("FKConstraint2", ParentColumn2, ChildColumn2)
        fk2.DeleteRule = Rule.None
        fk2.UpdateRule = Rule.None
        fk2.AcceptRejectRule = AcceptRejectRule.None
        objDS.Tables("Details").Constraints.Add(fk2)
        objDS.EnforceConstraints = True
        objDS.Relations.Add(ParentColumn, ChildColumn)
        objDS.Relations.Add(ParentColumn2, ChildColumn2)

        Dim fk3 As ForeignKeyConstraint
        fk3 = New ForeignKeyConstraint("FKConstraint3", ParentColumn3, ChildColumn3)
        fk3.DeleteRule = Rule.None
        fk3.UpdateRule = Rule.None
        fk3.AcceptRejectRule = AcceptRejectRule.None
        objDS.Tables("Vorgang").Constraints.Add(fk3)

        Dim fk4 As ForeignKeyConstraint
        fk4 = New ForeignKeyConstraint("FKConstraint4", ParentColumn4, ChildColumn4)
        fk4.DeleteRule = Rule.None
        fk4.UpdateRule = Rule.None
        fk4.AcceptRejectRule = AcceptRejectRule.None
        objDS.Tables("Vorgang").Constraints.Add(fk4)
        objDS.Relations.Add(ParentColumn3, ChildColumn3)
        objDS.Relations.Add(ParentColumn4, ChildColumn4)

        ' The registry section depends on Softwarehaus. A header that is already set is not read
        ' again.
        If strGroßerKopf = "" Then
            If App.Softwarehaus = 1 Then
                strGroßerKopf = RegistryStr.GetSetting(GlobalVar.ProgramCode.Kasse, "Kasse_GroßerKopf", "")
            Else
                strGroßerKopf = RegistryStr.GetSetting(GlobalVar.ProgramCode.Vollversion, "Kasse_GroßerKopf", "")
            End If
        End If


        ' Company data for the company variables. Without a large header, a missing Firmierung is
        ' replaced by an empty one before it is passed on.
        Dim objFirma As New Belletra.Basis.Firmierung
        objFirma = Variables.GlobalVar.getFirmierung
        If strGroßerKopf = "" Then
            If objFirma Is Nothing Then objFirma = New Belletra.Basis.Firmierung
        End If

        '01.08.2022 Im Demobetrieb wird ein Beleg mit Demo-Vermerk gedruckt
        If App.Softwarehaus = 1 Then
            If Variables.GlobalVar.LiBraSRegistierung.isDemoVersion Then
                Belletra.Basis.clsPushNotification.showPushInfo("Kasse läuft im Demo-Modus, Beleg wird mit Vermerk ""Nicht lizensierte Demo Version"" gedruckt", 5)

                strGroßerKopf = ">>> NICHT <<<" & vbCrLf & ">>> LIZENSIERTE <<<" & vbCrLf & ">>> DEMO-VERSION <<<"
                ParentFormAusdrucke.objLL.Variables.Add("Vorgang.BonSchlussText", strGroßerKopf)
                ParentFormAusdrucke.objLL.Variables.Add("Registrierung.IsDemoVersion", 1)

            Else
                ParentFormAusdrucke.objLL.Variables.Add("Vorgang.BonSchlussText", Variables.GlobalVar.GetCustomPropertyDefault("Kasse_Quittungstext", ""))
                ParentFormAusdrucke.objLL.Variables.Add("Registrierung.IsDemoVersion", 0)
            End If
        Else
            ParentFormAusdrucke.objLL.Variables.Add("Vorgang.BonSchlussText", Variables.GlobalVar.GetCustomPropertyDefault("Kasse_Quittungstext", ""))
            ParentFormAusdrucke.objLL.Variables.Add("Registrierung.IsDemoVersion", 0)
        End If


        ParentFormAusdrucke.objLL.Variables.Add("Anschrift.GrosserKopf", strGroßerKopf)

        'Variablen mit den Firmendaten füllen:

        ParentFormAusdrucke.InsertFirmenDatenAsVariables(objFirma)
        ' Printer default files are kept in the local FORMULAR folder, which is created if
        ' missing. Failures are shown together with the folder path.
        Try
            If Not Directory.Exists(ParentFormAusdrucke.ProgVars.LokalerPfad & "FORMULAR\") Then
                Directory.CreateDirectory(ParentFormAusdrucke.ProgVars.LokalerPfad & "FORMULAR\")
            End If
            ParentFormAusdrucke.objLL.Core.LlSetPrinterDefaultsDir(ParentFormAusdrucke.ProgVars.LokalerPfad & "FORMULAR\")
        Catch ex As Exception
            MsgBox(ParentFormAusdrucke.ProgVars.LokalerPfad & "FORMULAR\" & vbCrLf & vbCrLf & ex.Message)
        End Try


        ' Nothing is written into the printer file when no printer name is set. Outside design
        ' runs this is done only for Softwarehaus 0.
        If m_DruckerName <> "" Then
            Try
                If blnMaerzStarter Or Quatero.Basis.App.Softwarehaus = 0 Then
                    '28.10.2021: Drucker nur einsetzen, wenn wirklich auch ein Name übermittelt wurde:
                    ParentFormAusdrucke.objLL.Core.LlSetPrinterInPrinterFile(LlProject.List, ParentFormAusdrucke.ProgVars.GetDateinameAllgemein(getVorlagePfad(BelegVorlage, False)), CType(-1, LlPrinterIndex), m_DruckerName, CType(0, LlSetPrinterInPrinterFileModes))
                End If
                ' For a remote printer, the name is cut at "(" and trimmed. The first installed
                ' printer whose name contains that text is used and written into the printer file.
                If Belletra.Basis.Variables.GlobalVar.RemoteDruckerAktiv AndAlso m_DruckerName.Contains(Belletra.Basis.Variables.GlobalVar.RemoteDruckernameErkennungstext) Then
                    'wenn ein RemoteDrucker übergeben wird, dann das eine exakte Anpassen:
                    Dim druckerNameEbene As String
                    druckerNameEbene = Trim(UtilString.CutBeforeChar(DruckerName.ToString, "(", "l"))
                    For Each item As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                        If item.Contains(druckerNameEbene) Then
                            m_DruckerName = item
                            ParentFormAusdrucke.objLL.Core.LlSetPrinterInPrinterFile(LlProject.List, ParentFormAusdrucke.ProgVars.GetDateinameAllgemein(getVorlagePfad(BelegVorlage, False)), CType(-1, LlPrinterIndex), m_DruckerName, CType(0, LlSetPrinterInPrinterFileModes))
                            Exit For
                        End If
                    Next
                End If

            Catch ex As Exception
                MsgBox(ParentFormAusdrucke.ProgVars.LokalerPfad & "FORMULAR\" & vbCrLf & ParentFormAusdrucke.ProgVars.GetDateinameAllgemein(getVorlagePfad(BelegVorlage, blnMaerzStarter)) & vbCrLf & m_DruckerName & vbCrLf & ex.Message)
            End Try
        End If
        Return objDS
    End Function

    ''' <summary>
    ''' Converts a fixed byte array to a string with UTF-8.
    ''' </summary>
    Public Function getCutString() As String

        Dim letters(3) As Byte

        letters(0) = 29
        letters(1) = 86
        letters(2) = 0
        getCutString = System.Text.Encoding.UTF8.GetString(letters)
    End Function

    'Prüft die Sichherheitsdaten aus der Transaktion und fügt sie der Liste ein:
    Private Sub InsertKassenSichV_Daten(daten As Belletra.POS.tblKasse_TSE_Daten.Kasse_TSE_DatenRow)
        ' With a row, each field is converted to text for the template. The QR code variables are
        ' filled only when the QR data is neither null nor empty, and the size then comes from the
        ' global setting.
        If daten IsNot Nothing Then


            'Signatur:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Signature", daten.Signatur)
            'Signatur_Algorithmus:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Signatur_Algorithmus", daten.Signatur_Algorithmus)
            'Signatur_Zaehler:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Signatur_Zaehler", daten.Signatur_Counter.ToString)
            'Signatur_PublicKey
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Signatur_PublicKey", daten.Signatur_PublicKey)
            'Transaktionsnummer:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Transaktionsnummer", daten.Transaktionsnummer.ToString)
            'Signatur Start:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Start", daten.Start.ToString)
            'Signatur Ende:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_DateEnde", daten.Ende.ToString)
            'Zeitformat:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Zeitformat", daten.Zeitformat)
            'Zertifikat_Seriennummer:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Seriennummer", daten.Zertifikat_Seriennummer)
            'Client_Seriennummer:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_ClientSeriennummer", daten.Client_Seriennummer)
            'Wenn ein QR Code aufgezeichnet wurde, dann stelle ihn hier zur verfügung:
            If Not daten.IsQrCodeDataNull AndAlso Not UtilString.IsStringLeer(daten.QrCodeData) Then
                ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_QrCodeData_Vorhanden", True)
                ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_QrCodeData", daten.QrCodeData)
                ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_QrCodeData_Size", GlobalVar.KassenSichV_QRCodeSize)
            Else
                ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_QrCodeData_Vorhanden", False)
                ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_QrCodeData", "")
                ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_QrCodeData_Size", 0)
            End If

        Else
            'ohne Kassen SichV-Daten:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Signature", "")
            'Signatur_Algorithmus:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Signatur_Algorithmus", "")
            'Signatur_Zaehler:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Signatur_Zaehler", "")
            'Signatur_PublicKey
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Signatur_PublicKey", "")
            'Transaktionsnummer:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Transaktionsnummer", "")
            'Signatur Start:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Start", "")
            'Signatur Ende:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_DateEnde", "")
            'Zeitformat:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Zeitformat", "")
            'Zertifikat_Seriennummer:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_Seriennummer", "")
            'Client_Seriennummer:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_ClientSeriennummer", "")
            'QRCodeData:
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_QrCodeData", "")
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_QrCodeData_Vorhanden", False)
            ParentFormAusdrucke.objLL.Variables.Add("KassenSichV.TSE_QrCodeData_Size", 0)
        End If
    End Sub

    ''' <summary>
    ''' Active only for Softwarehaus 1. It returns the first position with VorgangsArt equal to "4"
    ''' and a negative VK whose voucher still has value. Offline, the value is the open Betrag in
    ''' Kasse_Gutschriften; online, it is AktWert of the loaded voucher, and a matching number is
    ''' accepted even when that value is 0. Errors in a row are swallowed and the scan continues.
    ''' For example, ArtikelNummer 1234 with VK -25 and an open amount of 15 returns 1234 and 15.
    ''' </summary>
    Private Function GetGutscheinMitRestBetrag(ByVal dt As DataTable) As GutscheinRestwert
        GetGutscheinMitRestBetrag = Nothing
        If Quatero.Basis.App.Softwarehaus = 1 Then
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then


                For i As Integer = 0 To dt.Rows.Count - 1
                    Try
                        If dt.Rows(i).Item("VorgangsArt") IsNot Nothing AndAlso dt.Rows(i).Item("VorgangsArt") = "4" AndAlso dt.Rows(i).Item("VK") < 0 Then
                            Dim gutscheinNr As Long
                            Dim dblRestwert As Double

                            Try
                                ' A number that does not convert becomes 0, and the position is
                                ' then ignored.
                                gutscheinNr = dt.Rows(i).Item("ArtikelNummer")
                            Catch ex As Exception
                                gutscheinNr = 0
                            End Try
                            dblRestwert = 0
                            If gutscheinNr > 0 Then

                                If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline Then
                                    dblRestwert = UtilDouble.NZ(SqlConnect.DLookUp("Betrag", "Kasse_Gutschriften", "GutschriftNr=" & gutscheinNr & " AND Erledigt=0"), 0)
                                    If dblRestwert > 0 Then
                                        GetGutscheinMitRestBetrag = New GutscheinRestwert With {.GutscheinNr = gutscheinNr, .Restwert = dblRestwert}
                                        Exit For
                                    End If
                                Else
                                    Dim objGutschein As Belletra.Basis.GutscheinDaten = Nothing
                                    ' The online lookup needs the issuing branch number; without
                                    ' it the position is skipped.
                                    Dim filNr As String = dt.Rows(i).Item("GutscheinVonFilialNr")
                                    If Not UtilString.IsStringLeer(filNr) Then
                                        objGutschein = GutscheinOnline.loadGutschriftObject(gutscheinNr, filNr, False)
                                        If objGutschein IsNot Nothing AndAlso objGutschein.GutschriftNr = gutscheinNr Then
                                            GetGutscheinMitRestBetrag = New GutscheinRestwert With {.GutscheinNr = objGutschein.GutschriftNr, .Restwert = objGutschein.AktWert}
                                            Exit For
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Catch ex As Exception

                    End Try

                Next i
            End If
        End If
    End Function

    '26.04.2011 Anpassung Easy ZVT
    '20.06.2012 wenn die End-PDF erstellt ist Zahlungsdaten wegspeichern
    Friend Overrides Sub AfterPDF()
        ' Base handling runs first. Then the payment time is stamped and a pending merchant slip
        ' prints. The same pair runs after preview and after printing.
        MyBase.AfterPDF()
        updateZahlungszeit()

        DruckerHaendlerBelegEcCash()
    End Sub

    Friend Overrides Sub AfterPreview()
        MyBase.AfterPreview()
        updateZahlungszeit()

        DruckerHaendlerBelegEcCash()
    End Sub

    Friend Overrides Sub AfterPrinting()
        MyBase.AfterPrinting()
        updateZahlungszeit()
        DruckerHaendlerBelegEcCash()
    End Sub

    ''' <summary>
    ''' Writes the current time only when Zahlungszeit is still null, so a reprint keeps the
    ''' original time. SqlCommandBuilder derives the UPDATE from the adapter's SELECT on
    ''' KassenBelege. Any error is swallowed, so the output itself is not affected.
    ''' </summary>
    Private Sub updateZahlungszeit()
        Try
            If IsDBNull(objDS.Tables(0).Rows(0).Item("Zahlungszeit")) Then
                objDS.Tables(0).Rows(0).Item("Zahlungszeit") = Date.Now
                objDAKassenBelege.UpdateCommand = New SqlCommandBuilder(objDAKassenBelege).GetUpdateCommand
                objDAKassenBelege.Update(objDS.Tables(0))
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Function DruckerHaendlerBelegEcCash()
        ' The slip prints through a separate FormAusdrucke on the same printer name. Clearing both
        ' properties afterwards makes a second after-output hook print nothing.
        If Haendlerbelegdrucken Then
            Dim objFilAusgabe As FormAusdrucke

            objFilAusgabe = New FormAusdrucke(ConnectString, False)
            objFilAusgabe.AusgabeSimpleBonPrint(HaendlerbelegContent, DruckerName, FormAusdrucke.PrintMode.Druck)
            HaendlerbelegContent = ""
            Haendlerbelegdrucken = False
        End If
    End Function

    'Für Nachdruck
    Public Sub New(ByVal KassenNr As Int32, ByVal BelegNr As Int64, _
                   ByVal Fachbuch As Boolean, ByVal Vorlage As KassenBelegeVorlage, ByVal Druckername As String, ByVal Design As Boolean)

        'einfach nur Ableiten
        MyBase.New(getVorlage(Vorlage), "Kassen.Kassenbeleg", getVorlagePfad(Vorlage, Design), LlProject.List)
        ' The base receives the form number and template path for the layout. The explicit printer
        ' name is stored, and an empty value triggers the fallback chain in LoadDaten.
        Me.DruckerName = Druckername
        intBelegNr = BelegNr
        intKassenNr = KassenNr
        blnFachbuch = Fachbuch
        BelegVorlage = Vorlage
    End Sub

    'Umleitung auf Drucken mit keinem expliziten Drucker
    Public Sub New(ByVal KassenNr As Int32, ByVal BelegNr As Int64, _
                   ByVal Fachbuch As Boolean, ByVal Vorlage As KassenBelegeVorlage, ByVal Design As Boolean)

        'einfach nur Ableiten
        MyBase.New(getVorlage(Vorlage), "Kassen.Kassenbeleg", getVorlagePfad(Vorlage, Design), LlProject.List)
        ' DruckerName stays Nothing here. Trim of Nothing gives an empty string in VB, so
        ' LoadDaten applies its printer fallback.
        intBelegNr = BelegNr
        intKassenNr = KassenNr
        blnFachbuch = Fachbuch
        BelegVorlage = Vorlage
    End Sub

    ''' <summary>
    ''' Maps the layout to its registered form number. Any value that is not listed gets the Bon
    ''' number.
    ''' </summary>
    Private Shared Function getVorlage(ByVal Vorlage As KassenBelegeVorlage) As RegistrierteDruckvorlagen.DruckFormnummern
        Select Case Vorlage
            Case KassenBelegeVorlage.Bon
                Return RegistrierteDruckvorlagen.DruckFormnummern.KassenBelegeDruck
            Case KassenBelegeVorlage.A4
                Return RegistrierteDruckvorlagen.DruckFormnummern.KassenBelegeDruck_A4
            Case KassenBelegeVorlage.A5
                Return RegistrierteDruckvorlagen.DruckFormnummern.KassenBelegeDruck_A5
            Case KassenBelegeVorlage.A6
                Return RegistrierteDruckvorlagen.DruckFormnummern.KassenBelegeDruck_A6
            Case Else
                Return RegistrierteDruckvorlagen.DruckFormnummern.KassenBelegeDruck
        End Select
    End Function


    ''' <summary>
    ''' Paths start with the $Daten$ placeholder, which GetDateinameAllgemein resolves before use.
    ''' For the Bon layout, the Kasse_BelegMitBild setting selects the logo variant.
    ''' </summary>
    Private Shared Function getVorlagePfad(ByVal Vorlage As KassenBelegeVorlage, ByVal Design As Boolean) As String
        Select Case Vorlage
            Case KassenBelegeVorlage.Bon
                If Variables.GlobalVar.Kasse_BelegMitBild Then
                    Return "$Daten$Formular\Kassenbeleg_Logo.LST"
                Else
                    Return "$Daten$Formular\Kassenbeleg.LST"
                End If

            Case KassenBelegeVorlage.A4
                Return "$Daten$Formular\KassenbelegA4.LST"
            Case KassenBelegeVorlage.A5
                Return "$Daten$Formular\KassenbelegA5.LST"
            Case KassenBelegeVorlage.A6
                Return "$Daten$Formular\KassenbelegA6.LST"

            Case Else

                Return "$Daten$Formular\Kassenbeleg.LST"
        End Select
    End Function

End Class
