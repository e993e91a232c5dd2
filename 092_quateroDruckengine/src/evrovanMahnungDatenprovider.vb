' Builds the data for printing one dunning letter for a single customer and can archive the
' printed result. The constructor reads the selected invoices for one workstation and customer
' from the database and sums the dunning fees and interest. It also records the highest dunning
' stage and the first and last fee-booking dates, then appends footer rows and loads the intro and
' closing texts. During output, the report engine pulls header variables and one detail row per
' invoice through the overridden variable and field methods. VorSchlussTextErmitteln and
' DruckVariablenDefinieren call each other, with blnBeiTexteAufbau stopping the recursion. The
' archiving methods send the PDF to Docbox or ELO, keyed by the customer and the invoice numbers.
Option Compare Text

Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank.SqlConnect
Imports Quatero.Basis.Vorgaben
Imports quatero.Basis
Imports quatero.Basis.Registry
Imports quatero.Basis.Forms
Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.Datentypen
Imports Quatero.Docbox
Imports Quatero.Elo

Public Class evrovanMahnungDatenProvider
    Inherits clsBaseLLDatenProvider

    ''' <summary>
    ''' Invoked with the customer number every time VorgangGedruckt is set, so the caller learns
    ''' which customer's letter was printed.
    ''' </summary>
    Private delCallBack As evrovanMahnungenDrucken.MahnungGedruckt
    Private dblMahngebühren As Double
    Private intMahnstufe As Integer
    Private strMahnstufenText As String = ""
    Private strSachbearbeiter As String = ""

    Private dblVerzugszinsen As Double
    Private intZahlziel As Short
    Private intKundenNr As Integer
    Private strExterneBemerkung As String = ""
    ''' <summary>
    ''' Reassigned in the constructor from the customer's print currency, where "EUR" becomes "€".
    ''' </summary>
    Private strDruckwährung As String = "€"
    Private strBriefanrede As String = "€"

    ''' <summary>
    ''' Shared rather than per instance, so the ELO prompt state and its answer carry over to every
    ''' provider of this type in the process.
    ''' </summary>
    Private Shared hilfEloFrage As Boolean
    Private Shared AntwortEloFrage As EvrovanMsgBoxResult

    ''' <summary>
    ''' Holds the invoice rows in query order (stage, then invoice date), followed by ten FUSS rows
    ''' and one "dummy" row from FussZeilenErzeugen; the report walks this list by index.
    ''' </summary>
    Private objRechnungen As New List(Of evrovanRechnung)

    Private strAbsenderSichtfenster As String
    ''' <summary>
    ''' Highest dunning stage among the loaded invoices; the constructor starts it at 1 and only
    ''' ever raises it, and it selects which stage texts are loaded.
    ''' </summary>
    Private intMaxMahnstufe As Integer

    Private strBetrefftext As String = ""

    Private strVortext As String = ""
    Private strSchlusstext As String = ""

    Private objAdr As clsBaseAdressenLLProvider

    ''' <summary>
    ''' The earliest and latest fee-booking dates across all invoices; 12/31/2999 and 12/31/1899 are
    ''' used as "none found" starting values so that any real date replaces them.
    ''' </summary>
    Private datMahnvorgangBeginn As Date
    Private datMahnvorgangLetzter As Date

    ''' <summary>
    ''' True while VorSchlussTextErmitteln runs; DruckVariablenDefinieren checks it so that it does
    ''' not start another text rebuild from inside that one.
    ''' </summary>
    Private blnBeiTexteAufbau As Boolean = False

#Region "Initialisierung und Properties"

    Public Overrides Property EloFrageAntwort() As EvrovanMsgBoxResult
        Get
            Return AntwortEloFrage
        End Get
        Set(ByVal value As EvrovanMsgBoxResult)
            AntwortEloFrage = value
        End Set
    End Property

    Public Overrides Property EloFrageBereitsgestellt() As Boolean
        Get
            Return hilfEloFrage
        End Get
        Set(ByVal value As Boolean)
            hilfEloFrage = value
        End Set
    End Property

    ''' <summary>
    ''' The setter runs the callback before storing the value; any exception from the callback is
    ''' caught and discarded, so the base value is still set.
    ''' </summary>
    Public Overrides Property VorgangGedruckt() As Boolean
        Get
            Return MyBase.VorgangGedruckt
        End Get
        Set(ByVal value As Boolean)
            Try
                delCallBack.Invoke(intKundenNr)
            Catch ex As Exception

            End Try
            MyBase.VorgangGedruckt = value
        End Set
    End Property

    ''' <summary>
    ''' Reloads and resolves the intro and closing texts at the start of each output, using a new
    ''' connection built from the connection string.
    ''' </summary>
    Public Overrides Sub StartAusgabe()
        MyBase.StartAusgabe()
        Call VorSchlussTextErmitteln(New SqlClient.SqlConnection(GetConnectionString), Me.VorlageNr)
    End Sub

    ''' <summary>
    ''' Registers the header-level variables with the receiver, then totals the open amount and,
    ''' outside design mode, rebuilds the texts.
    ''' </summary>
    Public Overrides Sub DruckVariablenDefinieren(ByVal DatenEmpfänger As IVariablenÜbergabe, ByVal DesignModus As Boolean)
        Dim OffenerBetrag As Double = 0

        MyBase.DruckVariablenDefinieren(DatenEmpfänger, DesignModus)

        objAdr.DruckVariablenDefinieren("Adresse", DatenEmpfänger, DesignModus, True)

        ' Only the placeholder replacer and the editor's suggestion list get these extra
        ' registrations with token names such as <DatumLetzteFrist> and {Vortext}; other receivers
        ' get only the common set below.
        If TypeName(DatenEmpfänger) = "clsPlatzhalterErsetzen" OrElse TypeName(DatenEmpfänger) = "IntellisenseListBox" Then
            DatenEmpfänger.SetVariable("DatumLetzteFrist", CDate(IIf(DesignModus, System.DateTime.Today, Me.DatumLetzteFrist)), "<DatumLetzteFrist>", False, False, False)

            DatenEmpfänger.SetVariable("DatumLetzteFrist", CDate(IIf(DesignModus, System.DateTime.Today, Me.DatumLetzteFrist)), "", False, True, False)

            DatenEmpfänger.SetVariable("DatumLetztZahlungseingang", Me.DatumLetztZahlungseingang, "<DatumLetztZahlungseingang>", False, True, False)

            ' Always the address number from objAdr, not intKundenNr.
            DatenEmpfänger.SetVariable("KUNDENNUMMER", CStr(objAdr.AdrNummer), "", True, True)

            ' The project number is taken from the first row only, which is the lowest-stage,
            ' oldest invoice because of the ORDER BY in the constructor.
            If Not (Me.objRechnungen Is Nothing) Then
                If Me.objRechnungen.Count > 0 Then
                    DatenEmpfänger.SetVariable("PROJEKTNR", Me.objRechnungen(0).AuftragNr.ToString(), "", True, True)
                Else
                    DatenEmpfänger.SetVariable("PROJEKTNR", "", "", True, True)
                End If
            Else
                DatenEmpfänger.SetVariable("PROJEKTNR", "", "", True, True)
            End If
            ' Formatted as a dd.MM.yyyy string for text placeholders; if no fee bookings were
            ' found, this prints the sentinel, for example "31.12.2999" for the start date.
            DatenEmpfänger.SetVariable("Mahnvorgang.Beginn", Format(datMahnvorgangBeginn, "dd.MM.yyyy"), "", True, False)
            DatenEmpfänger.SetVariable("Mahnvorgang.Letzte", Format(datMahnvorgangLetzter, "dd.MM.yyyy"), "", True, False)

            DatenEmpfänger.SetVariable("Betrefftext", Me.strBetrefftext, "{Betrefftext}", False, False)
            DatenEmpfänger.SetVariable("Briefanrede", objAdr.Briefanrede, "{Briefanrede}", False, False)
            DatenEmpfänger.SetVariable("KundenNr", CStr(objAdr.AdrNummer), "{KundenNr}", False, True)
            DatenEmpfänger.SetVariable("Schlusstext", Me.strSchlusstext, "{Schlusstext}", False, False)
            DatenEmpfänger.SetVariable("Vortext", Me.strVortext, "{Vortext}", False, False)
            DatenEmpfänger.SetVariable("AnzahlSeiten", 1, "{AnzahlSeiten}", False, False)
            DatenEmpfänger.SetVariable("Druckwährung", Me.strDruckwährung, "{Druckwährung}", False, False)
            DatenEmpfänger.SetVariable("ExterneBemerkung", Me.strExterneBemerkung, "{ExterneBemerkung}", False, False)
            DatenEmpfänger.SetVariable("Mahngebühren", Me.dblMahngebühren, "{Mahngebühren}", False, False)
            DatenEmpfänger.SetVariable("Mahnstufe", Me.intMahnstufe, "{Mahnstufe}", False, False)
            DatenEmpfänger.SetVariable("MahnstufenText", Me.strMahnstufenText, "{MahnstufenText}", False, False)
            DatenEmpfänger.SetVariable("Sachbearbeiter", Me.strSachbearbeiter, "{Sachbearbeiter}", False, False)
            DatenEmpfänger.SetVariable("Verzugszinsen", Me.dblVerzugszinsen, "{Verzugszinsen}", False, False)
        End If

        ' Always today's date, not an invoice payment target.
        DatenEmpfänger.SetVariable("Zahlziel", System.DateTime.Today, "[Zahlziel]", True, False)

        ' The detail count includes the ten FUSS rows and the dummy row; with 3 invoices the list
        ' holds 14 rows, so 14 - 10 = 4 is passed.
        DatenEmpfänger.SetVariable("AnzahlDatensätze", Me.AnzahlDetailRows - 10, "", True, False)
        DatenEmpfänger.SetVariable("AnzahlRechnungen", Me.AnzahlDetailRows - 10, "", True, False)
        DatenEmpfänger.SetVariable("AbsenderSichtfenster", Me.strAbsenderSichtfenster, "", True, False)
        DatenEmpfänger.SetVariable("Betrefftext", Me.strBetrefftext, "", True, False)
        DatenEmpfänger.SetVariable("Briefanrede", objAdr.Briefanrede, "", True, False)
        DatenEmpfänger.SetVariable("KundenNr", CStr(objAdr.AdrNummer), "", True, True)
        DatenEmpfänger.SetVariable("Schlusstext", Me.strSchlusstext, "", False, False)
        DatenEmpfänger.SetVariable("Vortext", Me.strVortext, "", False, False)
        DatenEmpfänger.SetVariable("AnzahlSeiten", 1, "", True, False)
        DatenEmpfänger.SetVariable("Druckwährung", Me.strDruckwährung, "", True, False)
        DatenEmpfänger.SetVariable("ExterneBemerkung", Me.strExterneBemerkung, "", False, False)
        DatenEmpfänger.SetVariable("Mahngebühren", Me.dblMahngebühren, "", True, False)
        DatenEmpfänger.SetVariable("Mahnstufe", Me.intMahnstufe, "[Mahnstufe]", True, False)
        DatenEmpfänger.SetVariable("MahnstufenText", Me.strMahnstufenText, "", True, False)
        DatenEmpfänger.SetVariable("Sachbearbeiter", Me.strSachbearbeiter, "", True, False)
        DatenEmpfänger.SetVariable("Verzugszinsen", Me.dblVerzugszinsen, "", True, False)


        ' The same two dates as raw Date values, unlike the formatted strings registered only for
        ' placeholder receivers.
        DatenEmpfänger.SetVariable("Mahnvorgang.Beginn", Me.datMahnvorgangBeginn, "[MahnvorgangBeginn]", True, True)
        DatenEmpfänger.SetVariable("Mahnvorgang.Letzte", Me.datMahnvorgangLetzter, "[MahnvorgangLetzte]", True, True)


        ' Adds the total fees to the open amount of every row; footer rows have zero amounts and
        ' add nothing. For example, 5.00 in fees plus invoices open at 100.00 and 50.25 gives
        ' 155.25. Interest is not included.
        OffenerBetrag = Me.dblMahngebühren
        For Each objRechnung As evrovanRechnung In Me.objRechnungen
            OffenerBetrag += objRechnung.OffenerBetrag
        Next

        DatenEmpfänger.SetVariable("OffenerBetrag", OffenerBetrag, "[OffenerBetrag]", True, False)
        ' VorSchlussTextErmitteln itself calls this method, and the flag check keeps that inner
        ' call from recursing.
        If DesignModus = False AndAlso Me.blnBeiTexteAufbau = False Then
            Call VorSchlussTextErmitteln(New SqlClient.SqlConnection(GetConnectionString), Me.VorlageNr)
        End If

    End Sub
    ''' <summary>
    ''' Supplies the fields for the current detail row, which the base class selects through
    ''' intCurLineDetails.
    ''' </summary>
    Public Overrides Sub DruckfelderDefinieren(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger, ByVal DesignModus As Boolean)
        Dim objRechnung As evrovanRechnung

        ' In design mode a sample invoice with fixed values stands in, so the layout can be edited
        ' without data.
        If DesignModus = True Then
            objRechnung = New evrovanRechnung(1, "123", System.DateTime.Today, System.DateTime.Today, 100.0, 0, 0, "eine Rechnung", System.DateTime.Today, "", 0, System.DateTime.Today, System.DateTime.Today, System.DateTime.Today)
            DatenEmpfänger.SetField("DatenEOF", False)
        Else
            Try
                ' An index outside the list is caught and leaves the row as Nothing, so only the
                ' header fields are set.
                objRechnung = Me.objRechnungen(Me.intCurLineDetails)
            Catch
                objRechnung = Nothing
            End Try

            ' DatenEOF turns True on the last list entry, which is the dummy row, and on any index
            ' past it.
            If Me.intCurLineDetails >= Me.objRechnungen.Count - 1 Then
                DatenEmpfänger.SetField("DatenEOF", True)
            Else
                DatenEmpfänger.SetField("DatenEOF", False)
            End If
        End If

        objAdr.DruckFelderDefinieren("Adresse", DatenEmpfänger, DesignModus)

        MyBase.DruckfelderDefinieren(DatenEmpfänger, DesignModus)

        If IsNothing(objRechnung) = False Then
            objRechnung.DruckfelderDefinieren(DatenEmpfänger, DesignModus)

        End If

        DatenEmpfänger.SetField("AbsenderSichtfenster", Me.strAbsenderSichtfenster)

        DatenEmpfänger.SetField("Vortext", Me.strVortext)
        DatenEmpfänger.SetField("Schlusstext", Me.strSchlusstext)

        DatenEmpfänger.SetField("AnzahlDatensätze", Me.AnzahlDetailRows - 10)
        DatenEmpfänger.SetField("AnzahlRechnungen", Me.AnzahlDetailRows - 10)
        DatenEmpfänger.SetField("AbsenderSichtfenster", Me.strAbsenderSichtfenster)
        DatenEmpfänger.SetField("Betrefftext", Me.strBetrefftext)
        DatenEmpfänger.SetField("Briefanrede", objAdr.Briefanrede)
        DatenEmpfänger.SetField("KundenNr", CStr(objAdr.AdrNummer))
        DatenEmpfänger.SetField("Schlusstext", Me.strSchlusstext)
        DatenEmpfänger.SetField("Vortext", Me.strVortext)
        DatenEmpfänger.SetField("Druckwährung", Me.strDruckwährung)
        DatenEmpfänger.SetField("Mahngebühren", Me.dblMahngebühren)
        DatenEmpfänger.SetField("MahnstufenText", Me.strMahnstufenText)
        DatenEmpfänger.SetField("Sachbearbeiter", Me.strSachbearbeiter)
        DatenEmpfänger.SetField("Verzugszinsen", Me.dblVerzugszinsen)

        DatenEmpfänger.SetField("DatumLetztZahlungseingang", Me.DatumLetztZahlungseingang)
        DatenEmpfänger.SetField("DatumLetzteFrist", Me.DatumLetzteFrist)
    End Sub

    Public Property DatumLetzteFrist As Date
    Public Property DatumLetztZahlungseingang As Date
#End Region


#Region "Ermittlung der Vor- und Schlusstexte"

    ''' <summary>
    ''' Wraps the row values in a "RECH" row and appends it; note that the order of ExterneBemerkung
    ''' and MinderungsBeträge differs from the evrovanRechnung constructor.
    ''' </summary>
    Private Sub AddRechnung(ByVal Mahnstufe As Integer, ByVal RechnungNr As String, ByVal RechDatum As Date, ByVal FälligDatum As Date, ByVal BruttoBetrag As Double, _
                            ByVal BisherGezahlt As Double, ByVal ExterneBemerkung As String, ByVal MinderungsBeträge As Double, ByVal RechZahlZielDatum As Date, ByVal AuftragNr As String, ByVal RechnungVon As Integer, _
                            ByVal MahnvorgangDruckdatum_1 As Date, ByVal MahnvorgangDruckdatum_2 As Date, ByVal MahnvorgangDruckdatum_3 As Date)

        Me.objRechnungen.Add(New evrovanRechnung(Mahnstufe, RechnungNr, RechDatum, FälligDatum, BruttoBetrag, BisherGezahlt, MinderungsBeträge, _
                                              ExterneBemerkung, RechZahlZielDatum, AuftragNr, RechnungVon, MahnvorgangDruckdatum_1, MahnvorgangDruckdatum_2, MahnvorgangDruckdatum_3))
    End Sub

    ''' <summary>
    ''' Loads the stage-specific texts for the highest stage, falls back to the general form texts,
    ''' and then replaces the placeholders in all four texts.
    ''' </summary>
    Private Sub VorSchlussTextErmitteln(ByVal objCon As SqlClient.SqlConnection, ByVal VorlageNr As Integer)
        Dim MahnsTxte As DataSet
        Dim aktRow As DataRow

        Dim blnVor, blnSchluss As Boolean

        Me.blnBeiTexteAufbau = True

        ' The stage-specific table is queried for FormStatus 130, the same form status passed to
        ' the base constructor.
        If intMaxMahnstufe > 0 Then
            MahnsTxte = OpenDataset(objCon, "SELECT * FROM Auftrag_Formular_Mahnung WHERE FormNummer=" & VorlageNr & " AND FormStatus=130 AND Mahnstufe=" & Me.intMaxMahnstufe)

            ' With no stage-specific row, both texts are cleared and flagged so that the general
            ' form supplies them below; the subject and stage text keep their previous values.
            If MahnsTxte.Tables(0).Rows.Count = 0 Then
                strVortext = ""
                strSchlusstext = ""

                blnVor = True
                blnSchluss = True
            Else
                aktRow = MahnsTxte.Tables(0).Rows(0)
                strMahnstufenText = aktRow("Überschrift").ToString
                ' The stage heading is used both as the stage text and as the subject line.
                strBetrefftext = aktRow("Überschrift").ToString
                ' blnVor and blnSchluss become True when the stage text is empty, meaning "fall
                ' back to the general form".
                blnVor = (aktRow("VorText").ToString = "")
                blnSchluss = (aktRow("SchlussText").ToString = "")

                If blnVor = False Then strVortext = aktRow("VorText")
                If blnSchluss = False Then strSchlusstext = aktRow("SchlussText")
            End If
            MahnsTxte.Clear()

            MahnsTxte = OpenDataset(objCon, "SELECT * FROM Auftrag_Formular_Neu WHERE FormStatus=130 AND FormNummer=" & VorlageNr)

            If MahnsTxte.Tables(0).Rows.Count > 0 Then
                aktRow = MahnsTxte.Tables(0).Rows(0)
                Me.strAbsenderSichtfenster = aktRow("Absender").ToString

                ' As a fallback, the intro text comes from the general form's Betrefftext column,
                ' not from a separate intro column.
                If blnVor = True Then strVortext = aktRow("Betrefftext").ToString
                If blnSchluss = True Then strSchlusstext = aktRow("AllgemeinSchlussText")
            End If
            MahnsTxte = Nothing
        End If

        ' A fresh placeholder replacer is filled with the address variables and this provider's
        ' variables. DruckVariablenDefinieren skips its own rebuild here because blnBeiTexteAufbau
        ' is True.
        Dim objPl As New clsPlatzhalterErsetzen()

        objPl.DruckDatum = Me.DruckDatum
        objAdr.DruckVariablenDefinieren("Adresse", objPl, False, True)
        Me.DruckVariablenDefinieren(objPl, False)

        ' Set after the variables so that <Mahnstufe> resolves to the highest stage; for example,
        ' a letter whose invoices reach stage 3 shows 3.
        objPl("<Mahnstufe>") = intMaxMahnstufe

        strBetrefftext = objPl.PlatzhalterErsetzen(Me.strBetrefftext.ToString)
        strVortext = objPl.PlatzhalterErsetzen(Me.strVortext.ToString)
        strSchlusstext = objPl.PlatzhalterErsetzen(Me.strSchlusstext.ToString)

        strMahnstufenText = objPl.PlatzhalterErsetzen(Me.strMahnstufenText.ToString)

        ' Sonderzuweisung schmeißt sonst den Laufzeitfehler
        Me.blnBeiTexteAufbau = False

    End Sub
#End Region


#Region "Konstruktor, Properties"

    ''' <summary>
    ''' Each letter has exactly one header row.
    ''' </summary>
    Public Overrides ReadOnly Property AnzahlKopfRows() As Integer
        Get
            Return 1
        End Get
    End Property

    ''' <summary>
    ''' Counts every list entry, including the ten FUSS rows and the dummy row once they have been
    ''' added.
    ''' </summary>
    Public Overrides ReadOnly Property AnzahlDetailRows() As Integer
        Get
            Return Me.objRechnungen.Count
        End Get
    End Property

    ''' <summary>
    ''' Loads every invoice selected for this customer and workstation, optionally narrowed to the
    ''' given invoice numbers, and prepares the totals, dates and texts for the letter.
    ''' </summary>
    Public Sub New(ByVal RechnerID As String, ByVal MahnungFürAdrNummer As Integer, ByVal Sachbearbeiter As String, _
                   ByVal DatumLetzteFrist As Date, datDatumLetztZahlEingang As Date,
                   ByVal VorlageNr As Integer, ByVal CallBack As evrovanMahnungenDrucken.MahnungGedruckt, Optional ByVal AnschriftEmpfänger As clsBaseAdressenLLProvider = Nothing, _
                   Optional ByVal ListeRechnungsNummern As List(Of String) = Nothing)
        ' Form status 130 is passed to the base class; the report title includes the customer
        ' number.
        MyBase.New(130, VorlageNr, Nothing, Nothing, "Mahnung - Kd. " & MahnungFürAdrNummer)

        Dim objCon As New SqlClient.SqlConnection(GetConnectionString)

        ' A setting value of 1 takes the clerk from the first invoice row; any other value uses
        ' the Sachbearbeiter argument.
        Dim SbiEinst As Integer = VorgabeInt.GetVorgabewert("MahnungSachbearbeiterEinstellungen", 1)

        Dim aktDataSet As DataSet
        Dim strRechInClause As String

        Dim strDr As String
        Dim aktRow As DataRow
        Dim dblRechnungsbetrag, dblGezahlt, dblMinderung, dblZinsbetrag, dblGebührbetrag As Double
        Dim blnExtBemerkungDrucken As Boolean = VorgabeBool.GetVorgabewert("chkMitExtBemerkung", False)

        intKundenNr = MahnungFürAdrNummer
        Me.delCallBack = CallBack
        objCon.Open()

        intMaxMahnstufe = 1

        Me.VorlageNr = VorlageNr

        Me.DesignData = New clsMahnungDesignVarsFields()
        Me.DesignData.LoadFormtyp(clsFormulartypDesignVarsFields.evrovanFormularTyp.StatusMahnung, VorlageNr)

        Me.DatumLetztZahlungseingang = datDatumLetztZahlEingang

        ' Without a supplied address provider, one is created for address group 1 with this
        ' customer number.
        If AnschriftEmpfänger Is Nothing Then
            objAdr = New clsBaseAdressenLLProvider(1, MahnungFürAdrNummer, "AnschriftEmpfänger")
        Else
            objAdr = AnschriftEmpfänger
        End If

        ' If an e-mail address is present, it becomes the sole mail recipient.
        If objAdr.eMail.ToString <> "" Then
            MyBase.eMailEmpfänger = {objAdr.eMail}
        End If

        ' Builds an OR filter. For example, the numbers 10 and O'Neil produce " AND (A.RechNr='10'
        ' OR A.RechNr='O''Neil') "; the Substring removes the final four characters " OR ". Single
        ' quotes are doubled for SQL.
        If ListeRechnungsNummern IsNot Nothing Then
            strRechInClause = " AND ("
            For Each strnr As String In ListeRechnungsNummern
                strRechInClause &= "A.RechNr='" & Replace(strnr, "'", "''") & "' OR "
            Next
            strRechInClause = strRechInClause.Substring(0, strRechInClause.Length - 4) & ") "
        Else
            strRechInClause = ""
        End If

        ' The join keeps only invoices whose customer exists in address group 1 and that have a
        ' matching entry in DebiVerw_Rechnungen; the sort order puts the lowest stage and the
        ' oldest invoice first.
        aktDataSet = OpenDataset(objCon, " SELECT A.*, Adressen.*, DebiVerw_Rechnungen.RechnungVon " & _
                     " FROM DebiVerw_MahnungDrucken_Auswahl AS A  " & _
                     " INNER JOIN Adressen ON A.KdNr=Adressen.Nummer And Adressen.Gruppe=1  " & _
                     " INNER JOIN DebiVerw_Rechnungen ON DebiVerw_Rechnungen.RechNr=A.RechNr " & _
                     " WHERE A.KdNr=" & MahnungFürAdrNummer & "    AND A.RechnerId='" & Replace(RechnerID, "'", "''") & "' " & strRechInClause & _
                     " ORDER BY A.Mahnstufe, A.RechDatum ")

        ' Without matching rows, no footer rows are added and the texts are not loaded; the letter
        ' keeps empty lists and default values.
        If aktDataSet.Tables(0).Rows.Count > 0 Then
            aktRow = aktDataSet.Tables(0).Rows(0)

            If SbiEinst = 1 Then
                strSachbearbeiter = aktRow("Sachbearbeiter").ToString
            Else
                strSachbearbeiter = Sachbearbeiter
            End If

            If IsDBNull(aktRow("Briefanrede")) = True Then
                strBriefanrede = "Sehr geehrter Kunde"
            Else
                strBriefanrede = aktDataSet.Tables(0).Rows(0)("Briefanrede")
            End If

            If IsDBNull(aktRow("Druckwährung")) = True Then
                strDruckwährung = "€"
            Else
                strDruckwährung = aktRow("DruckWährung")
            End If
            ' Maps the ISO code "EUR" to the symbol; other currency codes pass through unchanged.
            strDruckwährung = IIf(strDruckwährung = "EUR", "€", strDruckwährung)
            aktRow = Nothing

            intMaxMahnstufe = 1
            dblVerzugszinsen = 0
            dblMahngebühren = 0

            strDr = ""

            Try
                Me.KopfDaten = Nothing
                Me.DatumLetzteFrist = DatumLetzteFrist
                Me.DatumLetztZahlungseingang = datDatumLetztZahlEingang
                datMahnvorgangBeginn = #12/31/2999#
                datMahnvorgangLetzter = #12/31/1899#

                ' Every amount is converted with the row's print-currency factor. Interest and
                ' fees are brought to two decimal places before they are added to the letter
                ' totals.
                For Each aktRow In aktDataSet.Tables(0).Rows
                    dblRechnungsbetrag = aktRow("RechBetrag") * aktRow("DrkWährungFaktor")
                    dblGezahlt = aktRow("ZahlungBisher") * aktRow("DrkWährungFaktor")
                    dblMinderung = aktRow("Abzüge") * aktRow("DrkWährungFaktor")
                    dblZinsbetrag = UtilDouble.SetNachkomma(CDbl(aktRow("Mahnkosten_Verzugszinsbetrag") * aktRow("DrkWährungFaktor")), 2)
                    Me.dblVerzugszinsen += dblZinsbetrag
                    dblGebührbetrag = UtilDouble.SetNachkomma(CDbl(aktRow("Mahnkosten_Gebührbetrag") * aktRow("DrkWährungFaktor")), 2)
                    Me.dblMahngebühren += dblGebührbetrag

                    ' GetDebitorMahnDates pads its list to at least three entries, so the indexes
                    ' 0 to 2 below are always present.
                    Dim Datumsliste As List(Of Date) = GetDebitorMahnDates(UtilString.NZ(aktRow("RechNr")))
                    AddRechnung(aktRow("Mahnstufe"), aktRow("RechNr"), CType(aktRow("RechDatum"), Date), _
                                CType(aktRow("FälligAm"), Date), dblRechnungsbetrag, dblGezahlt, IIf(blnExtBemerkungDrucken = True, aktRow("ExtBemerkung").ToString, ""), dblMinderung, _
                                CType(aktRow("ZahlZiel"), Date), aktRow("VorgNr").ToString(), UtilInt.NZ(aktRow("RechnungVon"), 0), Datumsliste(0), Datumsliste(1), Datumsliste(2))

                    If aktRow("Mahnstufe") > intMaxMahnstufe Then
                        intMaxMahnstufe = aktRow("Mahnstufe")
                    End If

                    ' strDr prepends each invoice number, so it ends up in reverse query order.
                    strDr = aktRow("RechNr") & vbNewLine & strDr

                    ' Widens the letter's date span. For example, invoice spans 03.02–10.03 and
                    ' 15.01–01.02 combine to a start of 15.01 and a last date of 10.03.
                    Dim Von_Bis As DateRange = GetDebitorMahndatumBeginnLetzte(UtilString.NZ(aktRow("RechNr")))
                    If Von_Bis.Von < datMahnvorgangBeginn Then
                        datMahnvorgangBeginn = Von_Bis.Von
                    End If
                    If Von_Bis.Bis > datMahnvorgangLetzter Then
                        datMahnvorgangLetzter = Von_Bis.Bis
                    End If
                Next

                ' Footer rows are appended only after the invoice loop, so the fee and interest
                ' totals they carry are final. The texts are loaded after that, once the highest
                ' stage is known.
                Me.FussZeilenErzeugen()
                VorSchlussTextErmitteln(objCon, VorlageNr)
            Catch ex As Exception

            End Try
        End If
        objCon.Close()
    End Sub

    ''' <summary>
    ''' MIN and MAX without GROUP BY return one row even when no booking matches; their NULLs then
    ''' become the sentinels 12/31/2999 and 12/31/1899.
    ''' </summary>
    Private Function GetDebitorMahndatumBeginnLetzte(ByVal RechNr As String) As DateRange
        ' Only fee bookings count: account 'Mahngebühr', amount zero or below, and OPBerechnung =
        ' 1.
        Dim dt As DataTable = GetData(" SELECT MIN(Datum) As MahnDatumBeginn, MAX(Datum) As MahnDatumLetzte  " &
                                      " FROM [DebiVerw_Buchungen] WHERE OPBerechnung=1 And RechNr='" & Replace(RechNr, "'", "''") & "'  " &
                                      " AND [Betrag] <= 0 AND [KontoEvrovan] = 'Mahngebühr' ")
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            Return New DateRange(UtilDate.NZ(dt.Rows(0)("MahnDatumBeginn"), #12/31/2999#), UtilDate.NZ(dt.Rows(0)("MahnDatumLetzte"), #12/31/1899#))
        Else
            Return New DateRange(#12/31/2999#, #12/31/1899#)
        End If
    End Function

    ''' <summary>
    ''' Returns the fee-booking dates in ascending order, padded with 12/31/1899 to at least three
    ''' entries. More than three can be returned, but the constructor uses only the first three.
    ''' </summary>
    Private Function GetDebitorMahnDates(ByVal RechNr As String) As List(Of Date)
        Dim ret As New List(Of Date)

        Dim dt As DataTable = GetData(" SELECT Datum As MahnDatum " &
                                      " FROM [DebiVerw_Buchungen] WHERE OPBerechnung=1 AND RechNr='" & Replace(RechNr, "'", "''") & "'  " &
                                      " AND [Betrag] <= 0 AND [KontoEvrovan] = 'Mahngebühr' ORDER BY MahnDatum ASC ")
        If dt IsNot Nothing Then
            For Each dr As DataRow In dt.Rows
                ret.Add(UtilDate.NZ(dr("MahnDatum"), #12/31/1899#))
            Next
        End If
        While ret.Count < 3
            ret.Add(#12/31/1899#)
        End While
        Return ret
    End Function

    ''' <summary>
    ''' One detail row of the letter: either a real invoice ("RECH") or a footer or "dummy" row that
    ''' only carries the letter totals.
    ''' </summary>
    Private Class evrovanRechnung
        ''' <summary>
        ''' The invoice constructor chains to the next one with row type "RECH", which then passes
        ''' zero fees and zero interest.
        ''' </summary>
        Public Sub New(ByVal Mahnstufe As Integer, ByVal RechnungNr As String, ByVal RechnungDatum As Date, ByVal FälligDatum As Date, ByVal BruttoBetrag As Double, _
                       ByVal BisherGezahlt As Double, ByVal Minderung As Double, ByVal ExterneBemerkung As String, ByVal RechZahlZielDatum As Date, ByVal AuftragNr As String, ByVal RechnungVon As Integer, _
                       ByVal MahnvorgangDruckdatum_1 As Date, ByVal MahnvorgangDruckdatum_2 As Date, ByVal MahnvorgangDruckdatum_3 As Date)

            Me.New("RECH", Mahnstufe, RechnungNr, RechnungDatum, FälligDatum, BruttoBetrag, BisherGezahlt, Minderung, _
                   ExterneBemerkung, RechZahlZielDatum, AuftragNr, RechnungVon, MahnvorgangDruckdatum_1, MahnvorgangDruckdatum_2, MahnvorgangDruckdatum_3)
        End Sub

        Public Sub New(ByVal Zeilentyp As String, ByVal Mahnstufe As Integer, ByVal RechnungNr As String, ByVal RechnungDatum As Date, ByVal FälligDatum As Date, ByVal BruttoBetrag As Double, _
                       ByVal BisherGezahlt As Double, ByVal Minderung As Double, ByVal ExterneBemerkung As String, ByVal RechZahlZielDatum As Date, ByVal AuftragNr As String, ByVal RechnungVon As Integer, _
                       ByVal MahnvorgangDruckdatum_1 As Date, ByVal MahnvorgangDruckdatum_2 As Date, ByVal MahnvorgangDruckdatum_3 As Date)
            Me.New(Zeilentyp, Mahnstufe, RechnungNr, RechnungDatum, FälligDatum, BruttoBetrag, BisherGezahlt, Minderung, _
                   ExterneBemerkung, 0.0, 0.0, RechZahlZielDatum, AuftragNr, RechnungVon, MahnvorgangDruckdatum_1, MahnvorgangDruckdatum_2, MahnvorgangDruckdatum_3)
        End Sub

        ''' <summary>
        ''' The full constructor; only footer rows pass non-zero fees and interest through this
        ''' path.
        ''' </summary>
        Public Sub New(ByVal Zeilentyp As String, ByVal Mahnstufe As Integer, ByVal RechnungNr As String, ByVal RechnungDatum As Date, ByVal FälligDatum As Date, ByVal BruttoBetrag As Double, _
                       ByVal BisherGezahlt As Double, ByVal Minderung As Double, ByVal ExterneBemerkung As String, ByVal Mahngebühren As Double, ByVal Verzugszinsen As Double, ByVal RechZahlZielDatum As Date, ByVal AuftragNr As String, ByVal RechnungVon As Integer, _
                       ByVal MahnvorgangDruckdatum_1 As Date, ByVal MahnvorgangDruckdatum_2 As Date, ByVal MahnvorgangDruckdatum_3 As Date)
            MyBase.New()
            Me.Zeilentyp = Zeilentyp
            Me.Mahnstufe = Mahnstufe
            Me.RechnungNr = RechnungNr
            Me.RechnungDatum = RechnungDatum
            Me.FälligDatum = FälligDatum
            Me.BruttoBetrag = BruttoBetrag
            Me.BisherGezahlt = BisherGezahlt
            Me.Minderung = Minderung
            Me.ExterneBemerkung = ExterneBemerkung
            Me.Mahngebühren = Mahngebühren
            Me.Verzugszinsen = Verzugszinsen
            Me.RechZahlZielDatum = RechZahlZielDatum
            Me.AuftragNr = AuftragNr
            Me.RechnungVon = RechnungVon
            Me.MahnvorgangDruckdatum_1 = MahnvorgangDruckdatum_1
            Me.MahnvorgangDruckdatum_2 = MahnvorgangDruckdatum_2
            Me.MahnvorgangDruckdatum_3 = MahnvorgangDruckdatum_3

        End Sub

        Public Property AuftragNr As String = ""
        Public Property RechnungVon As Integer
        Public Property Zeilentyp As String
        Public Property Mahnstufe As Integer
        Public Property RechnungNr As String
        Public Property RechnungDatum As Date
        Public Property FälligDatum As Date
        Public Property BruttoBetrag As Double
        Public Property BisherGezahlt As Double
        Public Property Minderung As Double
        Public Property ExterneBemerkung As String
        Public Property Mahngebühren As Double
        Public Property Verzugszinsen As Double
        Public Property RechZahlZielDatum As Date
        Public Property MahnvorgangDruckdatum_1 As Date
        Public Property MahnvorgangDruckdatum_2 As Date
        Public Property MahnvorgangDruckdatum_3 As Date

        ''' <summary>
        ''' Each amount is brought to two decimals before subtracting. For example, 119.00 gross
        ''' minus 50.00 paid minus 9.00 in reductions gives 60.00.
        ''' </summary>
        Public ReadOnly Property OffenerBetrag As Double
            Get
                Return UtilDouble.SetNachkomma(BruttoBetrag, 2) - UtilDouble.SetNachkomma(BisherGezahlt, 2) - UtilDouble.SetNachkomma(Minderung, 2)
            End Get
        End Property

        ''' <summary>
        ''' Field names differ from the property names here: BisherGezahlt is exposed as ZahlBetrag,
        ''' Minderung as Abzüge, and RechZahlZielDatum as Zahlziel.
        ''' </summary>
        Public Sub DruckfelderDefinieren(ByVal DatenEmpfänger As clsDruckDatenEmpfänger, ByVal DesignModus As Boolean)
            DatenEmpfänger.SetField("Mahnstufe", Mahnstufe)
            DatenEmpfänger.SetField("RechnungNr", RechnungNr)
            DatenEmpfänger.SetField("RechnungDatum", RechnungDatum)
            DatenEmpfänger.SetField("FälligDatum", FälligDatum)
            DatenEmpfänger.SetField("BruttoBetrag", BruttoBetrag)
            DatenEmpfänger.SetField("ZahlBetrag", BisherGezahlt)
            DatenEmpfänger.SetField("Abzüge", Minderung)
            DatenEmpfänger.SetField("ExterneBemerkung", ExterneBemerkung)
            DatenEmpfänger.SetField("Zeilentyp", Zeilentyp)
            DatenEmpfänger.SetField("Mahngebühren", Mahngebühren)
            DatenEmpfänger.SetField("Verzugszinsen", Verzugszinsen)
            DatenEmpfänger.SetField("Zahlziel", RechZahlZielDatum)
            DatenEmpfänger.SetField("Mahnvorgang.Druckdatum_1", MahnvorgangDruckdatum_1)
            DatenEmpfänger.SetField("Mahnvorgang.Druckdatum_2", MahnvorgangDruckdatum_2)
            DatenEmpfänger.SetField("Mahnvorgang.Druckdatum_3", MahnvorgangDruckdatum_3)
        End Sub

    End Class
    ''' <summary>
    ''' Appends rows FUSS1 to FUSS10, each carrying the total fees and interest, then one "dummy"
    ''' row with zero amounts that ends the list.
    ''' </summary>
    Private Sub FussZeilenErzeugen()
        Dim i As Integer

        For i = 1 To 10
            objRechnungen.Add(New evrovanRechnung("FUSS" & Format(i, "0"), 0, "", System.DateTime.Today, System.DateTime.Today, 0, 0, 0, "", dblMahngebühren, dblVerzugszinsen, System.DateTime.Today, "", 0, System.DateTime.Today, System.DateTime.Today, System.DateTime.Today))
        Next
        objRechnungen.Add(New evrovanRechnung("dummy", 0, "", System.DateTime.Today, System.DateTime.Today, 0, 0, 0, "", 0, 0, System.DateTime.Today, "", 0, System.DateTime.Today, System.DateTime.Today, System.DateTime.Today))

    End Sub
#End Region


    ''' <summary>
    ''' Mail output and normal PDF output use the same file name pattern, stored per customer
    ''' address with the print date.
    ''' </summary>
    Public Overrides Function DefaultPDFDateinameFürMail() As String
        Return "$DATEN$Adressen\[Adresse.Nummer]\Mahnung_[YYYYMMDD].pdf"
    End Function
    Public Overrides Function DefaultPDFDateiname() As String
        Return "$DATEN$Adressen\[Adresse.Nummer]\Mahnung_[YYYYMMDD].pdf"
    End Function


#Region "Docbox Archivierung"
    ''' <summary>
    ''' Shows a message and returns False if the file name or the provider is missing; otherwise it
    ''' builds a debtor document of type Mahnung and archives it.
    ''' </summary>
    Public Overrides Function AusdruckInDocBoxArchivieren(CurrentDocboxProvider As ArchivProvider, ByVal PDFDateiname As String) As Boolean
        If UtilString.IsStringLeer(PDFDateiname) Then
            MsgBox("Es wurde keine PDF Datei an die Docbox Archivierung übergeben!", MsgBoxStyle.Exclamation, "Druckengine Hinweis")
            Return False
        End If
        If CurrentDocboxProvider Is Nothing Then
            MsgBox("Es wurde kein DocboxArchivProvider übergeben!", MsgBoxStyle.Critical, "Druckengine Hinweis")
            Return False
        End If

        Dim adrDebi As Quatero.Adressen.Allgemein.Adresse = Nothing
        ' The customer address is loaded only for an address number above zero; otherwise the
        ' document has no customer.
        If Me.objAdr IsNot Nothing AndAlso Me.objAdr.Nummer > 0 Then
            adrDebi = New Quatero.Adressen.Allgemein.Adresse(Me.objAdr.Nummer, Quatero.Adressen.Allgemein.AdrGruppe.Kunde)
            adrDebi.Nachlesen()
        End If

        Dim doc As New Quatero.Docbox.DocboxDebitor
        doc.AdrKunde = adrDebi
        doc.AdrBaustelle = Nothing
        doc.Datum = Date.Today
        doc.DokumentTyp = Quatero.Docbox.Allgemein.StrukturBase.DebitorDokumentenTyp.Mahnung
        doc.ProjektNummern = New List(Of String)
        doc.VorgangsNummern = New List(Of String)
        doc.DokumentTypNummern = New List(Of String)
        ' An order number goes to the process numbers when RechnungVon is 0 and to the project
        ' numbers otherwise; each invoice number is listed as a document-type number.
        For Each oRe As evrovanRechnung In Me.objRechnungen
            If oRe IsNot Nothing Then
                If Not UtilString.IsStringLeer(oRe.AuftragNr) Then
                    If oRe.RechnungVon = 0 Then
                        doc.VorgangsNummern.Add(oRe.AuftragNr)
                    Else
                        doc.ProjektNummern.Add(oRe.AuftragNr)
                    End If
                End If
                If Not UtilString.IsStringLeer(oRe.RechnungNr) Then
                    doc.DokumentTypNummern.Add(oRe.RechnungNr)
                End If
            End If
        Next

        If CurrentDocboxProvider.Archiviere_Debitor(doc, PDFDateiname) = False Then
            MsgBox("Bei der Archivierung ist ein Problem aufgetreten!" + vbNewLine + "Dokument wurde nicht archiviert.", MsgBoxStyle.Exclamation, "Quatero Docbox Archivierung")
            Return False
        End If

        Return True
    End Function

#End Region

#Region "ELO Archivierung"
    Public Overrides Function AusdruckInELOArchivieren(ByVal objELO As Quatero.Elo.ELO) As Boolean
        Return ELOArchivieren(objELO)
    End Function
    ''' <summary> 
    ''' Archiviert den Ausdruck als PDF in ELO
    ''' </summary>
    Public Overrides Function AusdruckInELOArchivieren(objELO As Elo.ELO, PDFDateiname As String) As Boolean
        Return ELOArchivieren(objELO, PDFDateiname)
    End Function
    ''' <summary>
    ''' A PDF is attached only when a file name is given. After a successful postbox add, the local
    ''' file is deleted; a failed add shows only a message, and the method still files the entry and
    ''' returns True.
    ''' </summary>
    Private Function ELOArchivieren(ByVal objELO As Quatero.Elo.ELO, Optional PDFDateiname As String = Nothing) As Boolean
        Dim MitPDFDatei As Boolean = CBool(IIf(PDFDateiname Is Nothing, False, True))

        ' verschlagwortung / ablagedaten
        ' register festlegen
        Dim regis As Elo.ELO.ELOKundenRegisterType = objELO.GetRigisterZuKunde(Me.objAdr.Nummer, Me.objAdr.Name1, Me.objAdr.Name2, Me.objAdr.Suchname)
        ' Tagged with the customer's register and the invoice numbers from GetMahnNr, filed under
        ' the Leistungsnachweis location.
        objELO.Verschlagworten_Debitor("Mahnung", regis.DocumentName,
                                       GetMahnNr(),
                                       Me.objAdr.Nummer,
                                       "", "", "", "", "", "", "", "", "", "", MitPDFDatei, Elo.ELOStruct.AblageortDebitor.Leistungsnachweis)
        If MitPDFDatei Then
            If objELO.ELOObject.AddPostboxFile(PDFDateiname) Then
                IO.File.Delete(PDFDateiname)
            Else
                MsgBox("Beim hinzufügen der PDF Datei zu ELO ist ein Fehler aufgetreten!" & vbNewLine & PDFDateiname, MsgBoxStyle.Critical)
            End If
        End If

        objELO.Ablegen_Debitor(Elo.ELOStruct.AblageortDebitor.Leistungsnachweis, regis.Register, "")
        Return True
    End Function
    ''' <summary>
    ''' Prepends each non-empty invoice number followed by a line break, so the list comes out
    ''' reversed; for example, invoices A then B give "B", line break, "A", line break.
    ''' </summary>
    Public Function GetMahnNr() As String
        Dim ret As String = ""
        For Each oRe As evrovanRechnung In Me.objRechnungen
            If oRe IsNot Nothing Then
                If Not UtilString.IsStringLeer(oRe.RechnungNr) Then
                    ret = oRe.RechnungNr & vbNewLine & ret
                End If
            End If
        Next

        Return ret
    End Function

#End Region

End Class
