' Queues print, preview and PDF jobs for the ListLabel25 report library and runs them later from a
' Windows Forms timer, acting as a COM-visible front end. The public Ausgabe methods,
' BerichtErzeugen and KostenueberwachungAuswertung first make sure the shared clsDruckAllgemein in
' objDrkAllgemein exists. They then add a job to one of three pending collections and start the
' 500 ms print timer. DruckTimer_Tick later hands every queued job to objDrkAllgemein and, when
' LetztesDokumentEingefügt is set, ends the print loop and raises the completion event that
' matches the output mode. Events coming back from objDrkAllgemein drive the follow-up work:
' Gedruckt books printed invoices, PDFDateiInEvrovanArchivieren files PDFs in the document store,
' and the two public callbacks report results to the caller. Option Compare Text makes every
' string comparison in this file case-insensitive, including the range checks in
' AusgabeProjektauftrag.
Option Compare Text

Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Data.SqlClient


Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Forms

Imports combit.ListLabel25

Imports quatero.DebugOutput
Imports quatero.Druckengine.Interfaces
Imports quatero.Druckengine.Interfaces.Datentypen
Imports Microsoft.VisualBasic.FileSystem
Imports Quatero.Basis


''' <summary>
''' Exposed to COM through the GUIDs below, while GetActiveObject hands .NET callers one cached
''' instance. The job queues, timers and objDrkAllgemein are therefore per instance and persist
''' between calls.
''' </summary>
<ComClass(evrovanDruckengine.ClassId, evrovanDruckengine.InterfaceId, evrovanDruckengine.EventsId)> _
Public Class evrovanDruckengine

#Region " COM GUIDs "
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no  longer be able to access the class.
    Public Const ClassId As String = "97f1ffc3-2064-42f9-a917-799acec90a65"
    Public Const InterfaceId As String = "9425ed69-1e30-412b-9b6a-c3b1e73b3252"
    Public Const EventsId As String = "1275b22a-de2a-4268-923d-671db55ab8ac"
#End Region

    ''' <summary>
    ''' Signature the caller supplies through CallBackPDFErstellt. PDFDateiErstellt invokes it with
    ''' the file name and the provider whose output produced that file.
    ''' </summary>
    Public Delegate Sub delPDFDateiErstellt(ByVal Dateiname As String, ByVal DatenProvider As clsBaseLLDatenProvider)
    ''' <summary>
    ''' Signature for CallBackVorgangGedruckt. VorgangGedruckt invokes it for each provider reported
    ''' as printed, before any booking work runs for that provider.
    ''' </summary>
    Public Delegate Sub delVorgangGedruckt(ByVal Datenprovider As clsBaseLLDatenProvider)

    ' Ohne API brauch ich erstens einen Purzelbaum von Akt1 nach Akt2+Akt3 und alert mit OLD Nachfrage ob 1 schließen möchten... 
    ' Das scheint nicht sehr lösungsfähig. Ich werde es mit dem API probieren (Erledigt, API läuft)
    <DllImport("user32.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)>
    Public Shared Function SetActiveWindow(ByVal hwnd As Int32) As Int32
    End Function

    <DllImport("user32.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)>
    Public Shared Function SetForegroundWindow(ByVal hwnd As Int32) As Int32
    End Function


    <DllImport("user32.dll", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)>
    Public Shared Function ShowWindow(ByVal hwnd As Int32, ByVal Flags As Int32) As Boolean
    End Function

    ''' <summary>
    ''' Both callbacks may stay Nothing. Every invocation below checks for Nothing first, so a
    ''' caller that sets neither simply receives no notifications.
    ''' </summary>
    Private objCallBackPDFErstellt As delPDFDateiErstellt = Nothing
    Private objCallbackVorgangGedruckt As delVorgangGedruckt

    Public Property CallBackPDFErstellt() As delPDFDateiErstellt
        Get
            Return objCallBackPDFErstellt
        End Get
        Set(ByVal value As delPDFDateiErstellt)
            objCallBackPDFErstellt = value
        End Set
    End Property

    Public Property CallBackVorgangGedruckt() As delVorgangGedruckt
        Get
            Return objCallbackVorgangGedruckt
        End Get
        Set(ByVal value As delVorgangGedruckt)
            objCallbackVorgangGedruckt = value
        End Set
    End Property

    ''' <summary>
    ''' Print-control object created lazily by CheckobjDrkAllgemein, which also attaches its events
    ''' to handlers in this class. EndDruckengine sets it back to Nothing, so the next output call
    ''' builds a fresh one.
    ''' </summary>
    Private WithEvents objDrkAllgemein As clsDruckAllgemein

    ' Eigenschaft, um die öffentliche Klasse für die Drucksteuerung verfügbar zu machen
    Public ReadOnly Property DruckEmpfaenger As clsDruckAllgemein
        Get
            Return objDrkAllgemein
        End Get
    End Property

    ''' <summary>
    ''' LokalerPfad and Datenpfad are passed to clsDruckAllgemein only when CheckobjDrkAllgemein
    ''' creates it. Changing them afterwards affects OpenFormgestaltung and CheckGiroCodeZeilen, but
    ''' not an objDrkAllgemein that already exists.
    ''' </summary>
    Public Property LokalerPfad() As String
        Get
            Return strLokalerPfad
        End Get
        Set(ByVal value As String)
            strLokalerPfad = value
        End Set
    End Property

    Public Property Datenpfad() As String
        Get
            Return strDatenverzeichnis
        End Get
        Set(ByVal value As String)
            strDatenverzeichnis = value
        End Set
    End Property

    Public Property ProgUser() As Integer
        Get
            Return intProgUser
        End Get
        Set(ByVal value As Integer)
            intProgUser = value
        End Set
    End Property

    Public Property AuftragNr As String
    Public Property SonstKey As String
    Public Property AuftragStatus As Integer
    Public Property LeerzeilenInPaketen As Boolean
    Public Property Paragraph35aRechnung As Boolean
    Public Property RTFAlsANSIDrucken As Boolean
    Public Property SkontoSatz As Double

    Public Property RegistryFirma() As String
        Get
            Return strRegistryFirma
        End Get
        Set(ByVal value As String)
            strRegistryFirma = value
        End Set
    End Property

    ''' <summary>
    ''' Pending/processed pairs. The output methods append to the Aufzubereiten collections, and
    ''' DruckTimer_Tick copies each item to the matching Aubereitet collection before replacing the
    ''' pending one with a new Collection. Project orders use the first pair; Regie operations,
    ''' reports and cost-control reports share the Regie pair; order providers use the Bestellung
    ''' pair.
    ''' </summary>
    Private objColDatenAufzubereiten As New Collection
    Private objColDatenAubereitet As New Collection
    Private objColRegieDatenAufzubereiten As New Collection
    Private objColRegieDatenAubereitet As New Collection
    Private objColBestellungDatenAufzubereiten As New Collection
    Private objColBestellungDatenAubereitet As New Collection

    Private objColGedruckt As New Collection
    Private intRotCookie As Integer = 0

    ''' <summary>
    ''' Hands all queued jobs to objDrkAllgemein in one pass. A Forms timer raises Tick on the UI
    ''' thread, and this handler stops it first, so each Start results in one run that picks up
    ''' everything queued since. For example, two AusgabeRegievorgang calls made within 500 ms are
    ''' added in the same tick.
    ''' </summary>
    Private Sub DruckTimer_Tick(ByVal obj As Object, ByVal e As EventArgs)
        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, ">>DruckTimer_Tick")
        Dim D As clsProjektZuDrucken
        Dim Drt As clsBaseLLDatenProvider
        ' Stopped before any work so the job runs once per Start rather than every 500 ms; the
        ' next output call starts it again.
        TryCast(obj, Timer).Stop()

        ' Project orders come first. DatenAufbereiten builds the provider and calls AddDocument
        ' itself, so this loop adds nothing to objDrkAllgemein directly, unlike the two loops
        ' below.
        For Each D In objColDatenAufzubereiten
            DatenAufbereiten(D)
            objColDatenAubereitet.Add(D)
        Next
        ' Replaced rather than cleared; the loop above has finished, so every item already sits in
        ' objColDatenAubereitet.
        objColDatenAufzubereiten = New Collection
        ' Daten füllen und dann in ListLabel einfügen
        For Each Drt In objColRegieDatenAufzubereiten
            ' Vorgang eingabenweise (für bis zu 4 Adressen oder mehr) einfügen 
            objDrkAllgemein.AddDocument(Drt)
            objColRegieDatenAubereitet.Add(Drt)
        Next
        For Each Drt In objColBestellungDatenAufzubereiten
            ' Vorgang eingabenweise (für bis zu 4 Adressen oder mehr) einfügen 
            objDrkAllgemein.AddDocument(Drt)
            objColBestellungDatenAubereitet.Add(Drt)
        Next
        ' CheckobjDrkAllgemein sets this flag on every output request, so a tick following such a
        ' request normally closes the print loop here. The event raised depends on the current
        ' output mode, and any mode not listed below raises none.
        If objDrkAllgemein.LetztesDokumentEingefügt Then
            Me.EndeDruckschleife()
            Select Case objDrkAllgemein.intAusgabeModus
                Case clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.PDFExport,
                        clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.PDFExportUndMail
                    objDrkAllgemein.RaiseEvent_EndePDFDateienErstellt()

                Case clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken
                    ' objColRegieDatenAubereitet is only ever appended to in this class, so what
                    ' is passed here holds every Regie-queue item this instance has processed so
                    ' far.
                    objDrkAllgemein.RaiseEvent_EndeAusdruckeErstellt(objColRegieDatenAubereitet)
            End Select
        End If
        ' Both queues are reset only after the completion events have been raised; each of their
        ' items was already copied to its processed collection above.
        objColRegieDatenAufzubereiten = New Collection
        objColBestellungDatenAufzubereiten = New Collection

        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "DruckTimer_Tick>>")

    End Sub

    ''' <summary>
    ''' Watches the Access instance held in UtilForm.AccessApplication. Once the reference is gone,
    ''' the timer stops. Once Access still exists but is no longer visible, the timer stops, Access
    ''' quits saving all objects, the reference is dropped and the Windows Forms application exits.
    ''' </summary>
    Private Sub ti_Tick(ByVal obj As Object, ByVal e As EventArgs)
        If UtilForm.AccessApplication Is Nothing Then
            TryCast(obj, Timer)?.Stop()
        End If
        If Not UtilForm.AccessApplication Is Nothing Then

            If Not UtilForm.AccessApplication.Visible Then
                Try
                    TryCast(obj, Timer)?.Stop()


                    ' acQuitSaveAll saves changed objects without asking. A failure is shown in a
                    ' message box, and the code below still clears the reference and exits.
                    UtilForm.AccessApplication.Quit(Microsoft.Office.Interop.Access.AcQuitOption.acQuitSaveAll)
                Catch ex As Exception
                    MsgBox("fehler. " & ex.Message)
                End Try


                UtilForm.AccessApplication = Nothing
                System.Windows.Forms.Application.Exit()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only releases objDrkAllgemein; EndDruckengine is the method that also shuts the engine down
    ''' and detaches handlers.
    ''' </summary>
    Private Sub OnApplicationExit(ByVal sender As Object, ByVal e As EventArgs)
        objDrkAllgemein = Nothing
    End Sub

    Public Function GetVersion() As String
        Return "17.5"
    End Function

    Public Property PDFDateiname() As String
        Get
            Return strPDFDateiname
        End Get
        Set(ByVal value As String)
            strPDFDateiname = value
        End Set
    End Property

    ''' <summary>
    ''' Handler for objDrkAllgemein.PDFInEvrovanDokumenteArchivieren. It files a finished PDF in the
    ''' document store only for providers derived from clsBaseProjektRegieDatenProvider; for any
    ''' other provider it does nothing. The addresses, one keyword and one document record are
    ''' collected in a Buchen object and booked together.
    ''' </summary>
    Private Sub PDFDateiInEvrovanArchivieren(ByVal Dateiname As String, ByVal Datenprovider As clsBaseLLDatenProvider)
        Dim Dok As New Quatero.Dokumente.Daten.Sätze.Dokumente_Verarbeiten
        Dim Schlagwort As Quatero.Dokumente.Daten.Sätze.Dokumente_Schlagworte_Link
        ' The three casts test the same object at different levels. DrP decides whether anything
        ' is archived at all; DPa and DR only choose the program part further down.
        Dim DrP As clsBaseProjektRegieDatenProvider = TryCast(Datenprovider, clsBaseProjektRegieDatenProvider)
        Dim DPa As clsProjektauftragDatenProvider = TryCast(Datenprovider, clsProjektauftragDatenProvider)
        Dim DR As clsRegieDatenProvider = TryCast(Datenprovider, clsRegieDatenProvider)
        Dim Buchung As New Quatero.Dokumente.Daten.Sätze.Buchen
        If Not DrP Is Nothing Then
            Buchung.colAdressen = New List(Of Quatero.Dokumente.Daten.Sätze.Dokumente_Adressen)
            Buchung.colSchlagworte = New List(Of Quatero.Dokumente.Daten.Sätze.Dokumente_Schlagworte_Link)
            Buchung.colDokumente = New List(Of Quatero.Dokumente.Daten.Sätze.Dokumente_Verarbeiten)
            Dim Adr As New Quatero.Dokumente.Daten.Sätze.Dokumente_Adressen
            ' Address 1 is always added as customer and address 4 always as Sonstige, whatever
            ' their group and number. Addresses 2 and 3 are added only when both group and number
            ' are above 0. For example, objAdr2 with group 1 and number 0 is skipped, leaving
            ' three addresses in the list.
            Adr.AdressGrp = DrP.objAdr1.AdrGruppe
            Adr.AdressNr = DrP.objAdr1.AdrNummer
            Adr.AdressTyp = Quatero.Dokumente.Daten.Sätze.Dokumente_Adressen.AdressTypen.Kunde
            Buchung.colAdressen.Add(Adr)
            If DrP.objAdr2.AdrGruppe > 0 And DrP.objAdr2.AdrNummer > 0 Then
                Adr = New Quatero.Dokumente.Daten.Sätze.Dokumente_Adressen
                Adr.AdressGrp = DrP.objAdr2.AdrGruppe
                Adr.AdressNr = DrP.objAdr2.AdrNummer
                Adr.AdressTyp = Quatero.Dokumente.Daten.Sätze.Dokumente_Adressen.AdressTypen.Rechnungsadresse
                Buchung.colAdressen.Add(Adr)
            End If
            If DrP.objAdr3.AdrGruppe > 0 And DrP.objAdr3.AdrNummer > 0 Then
                Adr = New Quatero.Dokumente.Daten.Sätze.Dokumente_Adressen
                Adr.AdressGrp = DrP.objAdr3.AdrGruppe
                Adr.AdressNr = DrP.objAdr3.AdrNummer
                Adr.AdressTyp = Quatero.Dokumente.Daten.Sätze.Dokumente_Adressen.AdressTypen.Bauherr
                Buchung.colAdressen.Add(Adr)
            End If
            Adr = New Quatero.Dokumente.Daten.Sätze.Dokumente_Adressen
            Adr.AdressGrp = DrP.objAdr4.AdrGruppe
            Adr.AdressNr = DrP.objAdr4.AdrNummer
            Adr.AdressTyp = Quatero.Dokumente.Daten.Sätze.Dokumente_Adressen.AdressTypen.Sonstige
            Buchung.colAdressen.Add(Adr)
            Dok.ProgBenuterID = ProgUser
            Dok.PfadMitDatei = Quatero.Basis.IxmeTo.UtilDienst.GetPathName(Dateiname)
            Dok.Datei = Quatero.Basis.IxmeTo.UtilDienst.GetFileName(Dateiname)
            Dok.VorgangsNr = DrP.SonstKey
            ' Project-order providers are checked first. A provider that is neither a project
            ' order nor a Regie provider is filed under Sonstiges, without a project or Regie
            ' number.
            If Not DPa Is Nothing Then
                Dok.Programmteil = Quatero.Dokumente.Daten.Sätze.Dokumente.Programmteile.Projektauftrag
                Dok.ProjektNr = DPa.AuftragNr
            ElseIf Not DR Is Nothing Then
                Dok.Programmteil = Quatero.Dokumente.Daten.Sätze.Dokumente.Programmteile.Regieauftrag
                Dok.RegieNr = DR.VorgangNr
            Else
                Dok.Programmteil = Quatero.Dokumente.Daten.Sätze.Dokumente.Programmteile.Sonstiges
            End If
            Schlagwort = New Quatero.Dokumente.Daten.Sätze.Dokumente_Schlagworte_Link
            ' The keyword keeps only the first 30 characters of the project description, while
            ' Beschreibung below receives the full text.
            Schlagwort.Bezeichnung = Left(DrP.Projektbezeichnung, 30)
            Buchung.colSchlagworte.Add(Schlagwort)
            Dok.Beschreibung = DrP.Projektbezeichnung
            Dok.Bewertung = 1
            Buchung.colDokumente.Add(Dok)
            ' Books the addresses, keyword and document collected in Buchung in a single call.
            Buchung.EinzelneDokumenteBuchen("")
        End If
    End Sub

    ''' <summary>
    ''' Prepares one queued project order. It starts the print-data stored procedure asynchronously
    ''' on its own connection and, without waiting for it, builds a clsProjektauftragDatenProvider
    ''' with a clsBuchungEingrenzung from the same job settings, then passes it to
    ''' objDrkAllgemein.AddDocument. Any exception raised while building or starting is shown in a
    ''' message box. DruckTimer_Tick still moves such an order to the processed collection.
    ''' </summary>
    Private Sub DatenAufbereiten(ByVal objD As clsProjektZuDrucken)
        Try
            ' The command and its connection are stored on objD because HandleCallback receives
            ' objD as async state and needs both to finish the call and close the connection.
            objD.Command = New SqlCommand
            objD.Command.Connection = New SqlConnection(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString)
            objD.Command.Connection.Open()
            ' MehrereAngeboteMöglich selects the stored procedure. Further down, it also adds the
            ' two extra parameters @VorlageNr and @AusgabeMitDebiAbgleich, which only that
            ' procedure receives.
            If objD.MehrereAngeboteMöglich Then
                objD.Command.CommandText = "NETAuftragDruckenWPF"
            Else
                objD.Command.CommandText = "NETAuftragDrucken"
            End If
            objD.Command.CommandType = CommandType.StoredProcedure
            Dim Rückruf As AsyncCallback
            Dim Ergebnis As IAsyncResult
            With objD.Command.Parameters
                .Add("@ProgID", SqlDbType.NVarChar, 20)
                .Add("@AuftragNr", SqlDbType.NVarChar, 10)
                .Add("@AuftragStatus", SqlDbType.SmallInt)
                .Add("@SonstKey", SqlDbType.NVarChar, 10)
                .Add("@DruckDatum", SqlDbType.DateTime)
                .Add("@VonLfdNr", SqlDbType.NVarChar, 10)
                .Add("@BisLfdNr", SqlDbType.NVarChar, 10)
                .Add("@VonNACHTRKZ", SqlDbType.NVarChar, 10)
                .Add("@BisNACHTRKZ", SqlDbType.NVarChar, 10)
                .Add("@MengeLautAufmaß", SqlDbType.Bit)
                .Add("@AuchOhneAufmaßblatt", SqlDbType.Bit)
                .Add("@VonAufmaßBlatt", SqlDbType.NVarChar, 10)
                .Add("@BisAufmaßBlatt", SqlDbType.NVarChar, 10)
                .Add("@MengeLautLieferschein", SqlDbType.Bit)
                .Add("@VonLieferschein", SqlDbType.NVarChar, 10)
                .Add("@BisLieferschein", SqlDbType.NVarChar, 10)
                .Add("@blnMatBedarf_PaketeAuflösen", SqlDbType.Bit)
                .Add("@PosBemerkungenAusgeben", SqlDbType.Bit)
                If objD.MehrereAngeboteMöglich Then
                    .Add("@VorlageNr", SqlDbType.Int).Value = objD.VorlageNr
                    .Add("@AusgabeMitDebiAbgleich", SqlDbType.Bit).Value = False
                End If
                .Item("@ProgID").Value = strProgID
                .Item("@AuftragNr").Value = objD.AuftragNr
                .Item("@AuftragStatus").Value = objD.AuftragStatus
                ' Optional strings that are Nothing are sent as empty strings. A SqlParameter
                ' whose Value is Nothing would not be supplied to the procedure at all.
                .Item("@SonstKey").Value = If(objD.SonstKey, "")
                .Item("@DruckDatum").Value = objD.DruckDatum
                .Item("@VonLfdNr").Value = If(objD.LfdNummer.Von, "")
                .Item("@BisLfdNr").Value = If(objD.LfdNummer.Bis, "")
                .Item("@VonNACHTRKZ").Value = If(objD.NachtragKZ.Von, "")
                .Item("@BisNACHTRKZ").Value = If(objD.NachtragKZ.Bis, "")
                .Item("@MengeLautAufmaß").Value = objD.MengeLaufAufmaß
                .Item("@AuchOhneAufmaßblatt").Value = objD.AuchOhneAufmaßblatt
                .Item("@VonAufmaßBlatt").Value = If(objD.AufmaßBlattNr.Von, "")
                .Item("@BisAufmaßBlatt").Value = If(objD.AufmaßBlattNr.Bis, "")
                .Item("@MengeLautLieferschein").Value = objD.MengeLautLieferschein
                .Item("@VonLieferschein").Value = If(objD.LieferscheinNr.Von, "")
                .Item("@BisLieferschein").Value = If(objD.LieferscheinNr.Bis, "")
                .Item("@blnMatBedarf_PaketeAuflösen").Value = objD.Materialbedarf_PaketeAuflösen
                .Item("@PosBemerkungenAusgeben").Value = objD.PosBemerkungenAusgeben
            End With
            ' BeginExecuteNonQuery returns at once, and HandleCallback runs when the procedure
            ' finishes, with objD as its AsyncState. Ergebnis is never waited on, so the provider
            ' below is built while the procedure may still be running.
            Rückruf = New AsyncCallback(AddressOf HandleCallback)
            Ergebnis = objD.Command.BeginExecuteNonQuery(Rückruf, objD)
            With objD
                Dim Eingrenzung As New Quatero.Projektauftrag.Datenzugriff.clsBuchungEingrenzung(Quatero.Basis.Datenbank.SqlConnect.GetSqlCon, strProgID, .AuftragNr, .AuftragStatus, .SonstKey, .MehrereAngeboteMöglich, True, 1)
                Dim DP As New clsProjektauftragDatenProvider(.AuftragNr, .SonstKey, .AuftragStatus, .VorlageNr, Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypMengenHerkunft.MengeAusMengenSpalte, Nothing)
                DP.evrovanDruckengine = Me
                DP.AnzeigeLongKey = objD.AnzeigeLongKey
                DP.MehrereAngeboteMöglich = objD.MehrereAngeboteMöglich
                Eingrenzung.VonLfdNummer = objD.LfdNummer.Von
                Eingrenzung.BisLfdNummer = objD.LfdNummer.Bis
                Eingrenzung.AuchOhneAufmaßblatt = objD.AuchOhneAufmaßblatt
                Eingrenzung.VonAufmaßblatt = objD.AufmaßBlattNr.Von
                Eingrenzung.BisAufmaßblatt = objD.AufmaßBlattNr.Bis
                Eingrenzung.VonLieferschein = objD.LieferscheinNr.Von
                Eingrenzung.BisLieferschein = objD.LieferscheinNr.Bis
                Eingrenzung.AnzahlExemplare = objD.AnzahlExemplare
                Eingrenzung.GewählteNACHTRKZ = New Quatero.Projektauftrag.Datenzugriff.clsTMPAuftrag_NACHTRKZ_Wahl(strProgID, objD.AuftragNr, objD.AuftragStatus, objD.SonstKey, objD.MehrereAngeboteMöglich, False)
                Eingrenzung.AufmaßPosBemerkungen = New Quatero.Projektauftrag.Datenzugriff.clsTMPAufmassPosBemerkungWahl(Quatero.Basis.Datenbank.SqlConnect.GetSqlCon, strProgID, objD.AuftragNr)
                ' Measurement sheets take precedence over delivery notes, so with both flags set
                ' MengeAus is 3. Delivery notes alone give 2, and neither flag gives 1.
                If objD.MengeLaufAufmaß Then
                    Eingrenzung.MengeAus = 3
                ElseIf objD.MengeLautLieferschein Then
                    Eingrenzung.MengeAus = 2
                Else
                    Eingrenzung.MengeAus = 1
                End If
                ' The provider receives the Eingrenzung, print date and copy count before
                ' AddDocument, which takes its node text from ProgVars.GetNodeText for the same
                ' provider.
                DP.SetBuchungEingrenzung(Eingrenzung)
                DP.DruckDatum = objD.DruckDatum
                DP.AnzahlExemplare = objD.AnzahlExemplare
                ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "vor AddDocument")
                objDrkAllgemein.AddDocument(DP, ProgVars.GetNodeText(DP))
                ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "nach AddDocument")
                DP = Nothing
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Completion callback for BeginExecuteNonQuery, invoked by SqlClient when the procedure ends,
    ''' typically on a thread-pool thread rather than the UI thread. EndExecuteNonQuery rethrows any
    ''' error the procedure raised, and it does so here, outside the Try in DatenAufbereiten.
    ''' Afterwards the connection opened there is closed and the command reference on the job is
    ''' cleared.
    ''' </summary>
    Private Sub HandleCallback(ByVal result As IAsyncResult)
        Dim objD As clsProjektZuDrucken = CType(result.AsyncState, clsProjektZuDrucken)
        ProgVars.AddDebug(TypDebugMeldungsArt.Info, "Ende Abfrage Druckdaten aufbereiten " & objD.AuftragNr)
        objD.Command.EndExecuteNonQuery(result)
        objD.Command.Connection.Close()
        objD.Command = Nothing
        objD = Nothing
    End Sub

    ''' <summary>
    ''' These fields are initialised when an instance is created, regardless of where they appear in
    ''' the class. The two paths start from App.ProgPfad and can be overridden through LokalerPfad
    ''' and Datenpfad.
    ''' </summary>
    Private strLokalerPfad As String = App.ProgPfad.LokalerPfad
    Private strDatenverzeichnis As String = App.ProgPfad.DatenPfad
    Private intProgUser As Integer
    Private strRegistryFirma As String
    ''' <summary>
    ''' Each output method writes strProgID, and DatenAufbereiten reads it only at tick time. A
    ''' queued project order therefore runs with the ProgID of the latest output call made before
    ''' the tick.
    ''' </summary>
    Private strProgID As String
    Private strPDFDateiname As String = ""

    Private objInfoFrm As frmInfoFenster
    ' Timer um die Druckschleife zu starten... 

    Private objDruckTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Exists only while a form-design dialog is being brought to the front. OpenFormgestaltung
    ''' creates it, and FormTimer_Tick sets it back to Nothing after its single tick.
    ''' </summary>
    Private objFormTimer As System.Windows.Forms.Timer
    Private intFormGestHWND As IntPtr
    Private objAktForm As frmFormgestaltung

    ''' <summary>
    ''' Writes the given connection string to the in-memory application settings under DBConnect;
    ''' Save is not called. It then passes SqlConnect.GetConnectionString, not the argument itself,
    ''' to clsDBConnect and clsVorgaben. A failure while writing the setting is shown in a message
    ''' box, and the two later calls still run.
    ''' </summary>
    Public Shared Sub SetDBConnectString(ByVal SQLConnectString As String)

        Dim theSettings As My.MySettings = My.MySettings.Default
        Try
            theSettings("DBConnect") = SQLConnectString
        Catch ex As Exception
            MsgBox("Fehler bei DBConnect setzen: " & ex.Message)
        End Try
        clsDBConnect.SetDBConnectString(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString)

        ' Was von den Projektdaten gebraucht wird für das Drucken holen:
        Quatero.Projektauftrag.Datenzugriff.clsVorgaben.SetDBConnectString(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString)
    End Sub

    ''' <summary>
    ''' Opens the standard-text editor modally with the nodes returned by
    ''' GetDruckVorgabeTexte(False). The call returns only once the dialog is closed.
    ''' </summary>
    Public Sub OpenStandardTexteBearbeitung()

        Dim frmE As New frmEditHierarchieSettings
        frmE.Text = "Standardtexte bearbeiten"
        frmE.SetNodes(evrovanDruckStandardTexte.GetDruckVorgabeTexte(False))
        frmE.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs once, 500 ms after OpenFormgestaltung started the timer, while that dialog is already
    ''' shown modally; a Forms timer keeps ticking inside the modal message loop. ShowWindow with 1
    ''' shows and restores the window, and the next two calls make it the active and foreground
    ''' window.
    ''' </summary>
    Private Sub FormTimer_Tick(ByVal obj As Object, ByVal e As EventArgs)
        ShowWindow(objAktForm.Handle, 1)
        SetActiveWindow(objAktForm.Handle)
        SetForegroundWindow(objAktForm.Handle)
        ' The timer is discarded after this single tick. OpenFormgestaltung creates a new one and
        ' attaches the handler again on its next call.
        objFormTimer.Stop()
        objFormTimer = Nothing
    End Sub

    ''' <summary>
    ''' Opens the form-design dialog for FormNummer and VorlageNr with a new clsProgVars carrying
    ''' this instance's paths and ProgID, after re-applying the connection string. The method blocks
    ''' until the dialog closes.
    ''' </summary>
    Public Sub OpenFormgestaltung(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, Optional ByVal NurAngegebeneFormNummerAnzeigen As Boolean = False)
        Dim FG As New frmFormgestaltung
        Dim PV As New clsProgVars
        If objFormTimer Is Nothing Then
            objFormTimer = New System.Windows.Forms.Timer
            objFormTimer.Interval = 500
            AddHandler objFormTimer.Tick, AddressOf FormTimer_Tick
        End If
        PV.LokalerPfad = LokalerPfad
        PV.DatenPfad = Datenpfad
        PV.ProgID = strProgID
        SetDBConnectString(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString)
        FG.SetProgVars(PV)
        FG.SetFormNummer(FormNummer, VorlageNr, NurAngegebeneFormNummerAnzeigen)
        objAktForm = FG
        ' Must be started before ShowDialog, which does not return until the dialog is closed. The
        ' first tick then raises the dialog that is already open.
        objFormTimer.Start()
        FG.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes one line to girocode.log in the local program folder. With Überschreiben set, the
    ''' file is opened for Output, which empties it first; otherwise the line is appended and the
    ''' file is created if missing. FreeFile supplies an unused file number, and the file is closed
    ''' after every line.
    ''' </summary>
    Public Shared Sub LogEintrag(ByVal W As String, Optional ByVal Überschreiben As Boolean = False)
        Dim Dat As String = App.ProgPfad.LokalerPfad & "girocode.log"
        Dim Fs As Integer = FreeFile()
        If Überschreiben Then
            FileOpen(Fs, Dat, OpenMode.Output)
        Else
            FileOpen(Fs, Dat, OpenMode.Append)
        End If

        PrintLine(Fs, W)
        FileClose(Fs)

    End Sub

    ''' <summary>
    ''' Checks every distinct layout file used by matching form records. Each file is resolved to a
    ''' full name through ProgVars and passed to clsDruckAllgemein.CheckQRCodeZeile, and progress is
    ''' written to girocode.log.
    ''' </summary>
    Public Sub CheckGiroCodeZeilen()
        ' objProgVars als initiliseren:
        objProgVars = New clsProgVars
        ProgVars.LokalerPfad = LokalerPfad
        ProgVars.DatenPfad = Datenpfad
        ProgVars.ProgID = strProgID
        ' The first entry overwrites the log, so girocode.log holds only the latest run.
        LogEintrag("CheckGiroCodeZeilen " & Date.Now, True)
        LogEintrag("LokalerPfad " & LokalerPfad)
        LogEintrag("Datenpfad " & Datenpfad)
        ' The Password key is removed from a copy of the connection string before it is logged.
        ' Remove returns False when the string has no such key, and logging continues either way.
        Dim ConnInfo As New SqlConnectionStringBuilder(Basis.Datenbank.SqlConnect.GetConnectionString)
        ConnInfo.Remove("Password")
        LogEintrag("Connect " & ConnInfo.ConnectionString)

        ' GROUP BY Formatdatei returns each layout file once, even when several forms share it.
        ' The filters keep report type 2, positive form numbers, form statuses from 10 to 120
        ' inclusive and non-empty file names.
        Dim DS As DataSet = Basis.Datenbank.SqlConnect.OpenDataset("SELECT Formatdatei FROM Auftrag_Formular_Neu WHERE BerichtArt=2 AND FormNummer>0 AND FormStatus BETWEEN 10 AND 120 AND ISNULL(Formatdatei,'')<>'' GROUP BY Formatdatei")
        Dim drt As DataRow
        Dim Datei As String
        Dim Drck As clsDruckAllgemein
        ' The check runs in Entwurfsansicht mode. The first error is logged and ends the loop, so
        ' the remaining files are not checked.
        Try
            Drck = New clsDruckAllgemein(clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Entwurfsansicht, ProgVars.DatenPfad, ProgVars.LokalerPfad)
            For Each drt In DS.Tables(0).Rows
                Datei = ProgVars.GetDateinameAllgemein(drt("Formatdatei"))
                LogEintrag("Prüfe Vorlage " & Datei)
                Drck.CheckQRCodeZeile(20, 1, Datei)
            Next
        Catch ex As Exception
            LogEintrag("Fehler GiroCode " & ex.Message)
        End Try

    End Sub
    Private Sub Regie_VorschauErstellt(ByVal DP As clsRegieDatenProvider)

    End Sub

    ''' <summary>
    ''' Passes a Regie provider to CallBackVorgangGedruckt when one is set.
    ''' </summary>
    Private Sub Regie_VorgangGedruckt(ByVal DatenProvider As clsRegieDatenProvider)
        If Not CallBackVorgangGedruckt Is Nothing Then
            CallBackVorgangGedruckt.Invoke(DatenProvider)
        End If
    End Sub

    ''' <summary>
    ''' Shortest overload: it uses AlleMöglichkeiten for the preview options and leaves all four
    ''' address flags False.
    ''' </summary>
    Public Function AusgabeRegievorgang(ByVal ProgID As String, ByVal VorgangNr As String, ByVal VorgangStatus As Integer, ByVal AusgabeModus As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus, ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal FormFürUnterschrifterfassung As Form) As Integer
        Return AusgabeRegievorgang(ProgID, VorgangNr, VorgangStatus, AusgabeModus, FormNummer, VorlageNr, FormFürUnterschrifterfassung, TypPreviewAnzeigeOptionen.AlleMöglichkeiten)
    End Function

    ''' <summary>
    ''' Passes Nothing for the special Regie print variables.
    ''' </summary>
    Public Function AusgabeRegievorgang(ByVal ProgID As String, ByVal VorgangNr As String, ByVal VorgangStatus As Integer, ByVal AusgabeModus As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus, ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal FormFürUnterschrifterfassung As Form, ByVal VorschauAnsichtOptionen As TypPreviewAnzeigeOptionen, Optional ByVal Adr1Unterdrücken As Boolean = False, Optional ByVal Adr2Unterdrücken As Boolean = False, Optional ByVal Adr3Unterdrücken As Boolean = False, Optional ByVal Adr4Unterdrücken As Boolean = False) As Integer
        Return AusgabeRegievorgang(ProgID, VorgangNr, VorgangStatus, AusgabeModus, FormNummer, VorlageNr, FormFürUnterschrifterfassung, VorschauAnsichtOptionen, Nothing, Adr1Unterdrücken, Adr2Unterdrücken, Adr3Unterdrücken, Adr4Unterdrücken)
    End Function

    ''' <summary>
    ''' Queues one Regie operation for output and always returns 0 at once; the output itself
    ''' happens in DruckTimer_Tick. The four address flags and the special variables go to the
    ''' clsRegieDatenProvider constructor. The signature form is stored on objDrkAllgemein and stays
    ''' in effect for later jobs until another call replaces it.
    ''' </summary>
    Public Function AusgabeRegievorgang(ByVal ProgID As String, ByVal VorgangNr As String, ByVal VorgangStatus As Integer, ByVal AusgabeModus As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus, ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal FormFürUnterschrifterfassung As Form, ByVal VorschauAnsichtOptionen As TypPreviewAnzeigeOptionen, ByVal SpezialRegieDruckvariablen As clsRegieSpezialDruckvariablen, Optional ByVal Adr1Unterdrücken As Boolean = False, Optional ByVal Adr2Unterdrücken As Boolean = False, Optional ByVal Adr3Unterdrücken As Boolean = False, Optional ByVal Adr4Unterdrücken As Boolean = False) As Integer
        Dim objD As clsRegieDatenProvider

        ' Ensures objDrkAllgemein exists and switches it to AusgabeModus. The mode is shared, so
        ' jobs still queued from an earlier call are output in the mode of the latest call when
        ' the tick runs.
        CheckobjDrkAllgemein(ProgID, AusgabeModus)
        objDrkAllgemein.UnterschriftForm = FormFürUnterschrifterfassung
        ' The print timer and its handler are created once per instance; later calls only start it
        ' again.
        If objDruckTimer Is Nothing Then
            objDruckTimer = New System.Windows.Forms.Timer
            objDruckTimer.Interval = 500
            AddHandler objDruckTimer.Tick, AddressOf DruckTimer_Tick
        End If
        ' Starting the timer before queueing the job is harmless. A Forms timer only ticks once
        ' control returns to the message loop, after this method has finished.
        objDruckTimer.Start()

        If objInfoFrm Is Nothing Then
            objInfoFrm = New frmInfoFenster
        End If
        strProgID = ProgID
        objD = New clsRegieDatenProvider(VorgangNr, FormNummer, VorlageNr, Adr1Unterdrücken, Adr2Unterdrücken, Adr3Unterdrücken, Adr4Unterdrücken, SpezialRegieDruckvariablen)
        objD.VorschauAnsichtOptionen = VorschauAnsichtOptionen
        objColRegieDatenAufzubereiten.Add(objD)
        Return 0
    End Function

    Private Sub VorschauGeschlossen()
    End Sub

    ''' <summary>
    ''' Convenience overload with all preview options and no special variables.
    ''' </summary>
    Public Function AusgabeBestellung(ByVal BestDatenProvider As clsBaseLLDatenProvider, ByVal AusgabeModus As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus, ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal AnzahlExemplare As Integer, ByVal DruckDatum As Date) As Integer
        Return AusgabeBestellung(BestDatenProvider, AusgabeModus, FormNummer, VorlageNr, TypPreviewAnzeigeOptionen.AlleMöglichkeiten, Nothing, AnzahlExemplare, DruckDatum)
    End Function

    ''' <summary>
    ''' Queues an order provider supplied by the caller. Unlike the Regie path, it takes ProgID from
    ''' App.Globals, also writes it to ProgVars, and leaves UnterschriftForm as an earlier call set
    ''' it. Copy count, print date and preview options are written onto the caller's provider object
    ''' itself before it is queued.
    ''' </summary>
    Public Function AusgabeBestellung(ByVal BestDatenProvider As clsBaseLLDatenProvider, ByVal AusgabeModus As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus, ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal VorschauAnsichtOptionen As TypPreviewAnzeigeOptionen, ByVal SpezialRegieDruckvariablen As clsRegieSpezialDruckvariablen, ByVal AnzahlExemplare As Integer, ByVal DruckDatum As Date) As Integer
        CheckobjDrkAllgemein(App.Globals.ProgID, AusgabeModus)
        If objDruckTimer Is Nothing Then
            objDruckTimer = New System.Windows.Forms.Timer
            objDruckTimer.Interval = 500
            AddHandler objDruckTimer.Tick, AddressOf DruckTimer_Tick
        End If

        If objInfoFrm Is Nothing Then
            objInfoFrm = New frmInfoFenster
        End If
        strProgID = App.Globals.ProgID
        ProgVars.ProgID = App.Globals.ProgID
        BestDatenProvider.AnzahlExemplare = AnzahlExemplare
        BestDatenProvider.DruckDatum = DruckDatum
        BestDatenProvider.VorschauAnsichtOptionen = VorschauAnsichtOptionen
        objColBestellungDatenAufzubereiten.Add(BestDatenProvider)
        objDruckTimer.Start()
        Return 0

    End Function

    ''' <summary>
    ''' Forwards preview notifications only for Regie providers; all other providers are ignored.
    ''' </summary>
    Private Sub VorschauErstellt(ByVal DP As clsBaseLLDatenProvider)
        Dim DR As clsRegieDatenProvider
        DR = TryCast(DP, clsRegieDatenProvider)
        If Not DR Is Nothing Then Regie_VorschauErstellt(DR)

    End Sub

    ''' <summary>
    ''' Handler for objDrkAllgemein.AusdruckErstellt. The caller's callback sees every printed
    ''' provider, and Regie providers stop there. Other providers derived from
    ''' clsBaseProjektRegieDatenProvider get Vorgang_AfterPrinting and then pass through Gedruckt as
    ''' a one-item collection, which calls Vorgang_AfterPrinting for them a second time at its end.
    ''' </summary>
    Private Sub VorgangGedruckt(ByVal DatenProvider As clsBaseLLDatenProvider)
        Dim DR As clsRegieDatenProvider
        DR = TryCast(DatenProvider, clsRegieDatenProvider)
        If Not CallBackVorgangGedruckt Is Nothing Then
            CallBackVorgangGedruckt.Invoke(DatenProvider)
        End If
        If Not DR Is Nothing Then Exit Sub
        Dim DrP As clsBaseProjektRegieDatenProvider = TryCast(DatenProvider, clsBaseProjektRegieDatenProvider)
        If Not DrP Is Nothing Then
            DrP.Vorgang_AfterPrinting()
            Dim C As New Collection
            C.Add(DrP)
            Gedruckt(C)
        End If

    End Sub
    Private Sub PDFDateiErstellt(ByVal Dateiname As String, ByVal DatenProvider As clsBaseLLDatenProvider)
        If Not CallBackPDFErstellt Is Nothing Then
            CallBackPDFErstellt.Invoke(Dateiname, DatenProvider)
        End If
    End Sub


    ''' <summary>
    ''' Books printed invoices; it handles objDrkAllgemein.VorgängeGedruckt and is also called from
    ''' VorgangGedruckt. It first selects the providers that need a debtor booking, lets
    ''' ProjektBuchung.WähleBuchungen decide the booking choices, and then applies each chosen kind
    ''' of booking per provider. Finally, every provider in C derived from
    ''' clsBaseProjektRegieDatenProvider gets Vorgang_AfterPrinting, whether or not anything was
    ''' booked. A C that is Nothing or empty does nothing.
    ''' </summary>
    Private Sub Gedruckt(ByVal C As Collection)
        Dim ColRegie As New Collection
        Dim Dkt As clsBaseProjektRegieDatenProvider
        Dim objRegieD As clsRegieDatenProvider
        Dim colProjekt As Collection
        If Not C Is Nothing Then
            If C.Count > 0 Then
                colProjekt = New Collection
                ' Buchung durchführen
                Dim ProjektBuchung As New Buchungen.evrovanBaseBuchung
                Dim absBuchung As Buchungen.evrovanBuchungVorgang
                ' The typed loop variable casts every element to clsBaseLLDatenProvider, so C may
                ' hold only such providers.
                For Each o As clsBaseLLDatenProvider In C
                    Dkt = TryCast(o, clsBaseProjektRegieDatenProvider)
                    objRegieD = TryCast(o, clsRegieDatenProvider)
                    If Not objRegieD Is Nothing Then
                        ColRegie.Add(objRegieD)
                        objRegieD = Nothing
                    End If
                    If Not Dkt Is Nothing Then
                        ' DebiBuchenFensterGezeigt keeps a provider from being offered for booking
                        ' twice. A provider already marked is skipped entirely, including the
                        ' direct project-table update below.
                        If Not Dkt.DebiBuchenFensterGezeigt Then
                            ' Partial invoices, billing offers and final invoices that already
                            ' have a SonstKey go to the booking choice. A final invoice without a
                            ' SonstKey does not qualify, and with Herkunft 1 it also misses the
                            ' direct update below, which needs a SonstKey as well.
                            If Dkt.AuftragStatus = Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung _
                               Or Dkt.AuftragStatus = Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.Abrechnungsangebot _
                               Or (Dkt.AuftragStatus = Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung And Dkt.SonstKey <> "") Then
                                ' colProjekt and ProjektBuchung.Vorgänge each receive one entry
                                ' here and nowhere else. Position k in colProjekt therefore
                                ' matches position k-1 in Vorgänge later on.
                                Dkt.DebiBuchenFensterGezeigt = True
                                ProjektBuchung.Vorgänge.Add(New Buchungen.evrovanBuchungVorgang(Dkt))
                                colProjekt.Add(Dkt)

                            ElseIf Dkt.Herkunft = 1 Then
                                ' Providers with Herkunft 1 that do not go to the booking choice
                                ' still get their project-table row updated directly with
                                ' GesamtHW_NachABRech.Brutto, provided they have a SonstKey.
                                If Dkt.SonstKey <> "" Then quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.SetProjekteTabelle(Basis.Datenbank.SqlConnect.GetSqlConNeu, Dkt.AuftragNr, Dkt.AuftragStatus, Dkt.GesamtHW_NachABRech.Brutto, Dkt.SonstKey, Dkt.DruckDatum)
                            End If
                        End If
                    End If
                Next

                ' AndAlso ensures WähleBuchungen is called only when at least one provider
                ' qualified. If it returns False, nothing is booked, but the Vorgang_AfterPrinting
                ' loop below still runs.
                If ProjektBuchung.Vorgänge.Count > 0 AndAlso ProjektBuchung.WähleBuchungen Then
                    Dim objKost As New Kostenueberwachung.Datenzugriff.KostenüberwachungAufrufStoredProcs
                    Dim objDebi As New Debitoren.Allgemein.DebiAllgemeinConnect
                    ProgVars.AddDebug(TypDebugMeldungsArt.Info, ProjektBuchung.Vorgänge.Count & " Vorgänge für Debi Buchung")

                    objKost.Connection = Basis.Datenbank.SqlConnect.GetSqlConNeu
                    Dim T As Quatero.ProjektRegieauftrag.Basis.TypTeilbetrag
                    Dim TSchk As Quatero.ProjektRegieauftrag.Basis.TypTeilbetrag
                    Dim k As Integer
                    ' colProjekt is a 1-based VB Collection, while Vorgänge is indexed from 0. For
                    ' k = 1, the pair is colProjekt(1) and Vorgänge(0), the first provider added
                    ' above.
                    For k = 1 To ProjektBuchung.Vorgänge.Count
                        Dkt = colProjekt(k)
                        absBuchung = ProjektBuchung.Vorgänge.Item(k - 1)


                        ' VorAbzugAbschlagBuchen selects the VorABRech totals instead of the
                        ' NachABRech ones. T, from the HW totals, feeds the debtor VAT and gross;
                        ' TSchk, from the DW totals, feeds the last two debtor arguments.
                        If absBuchung.VorAbzugAbschlagBuchen Then
                            T = Dkt.GesamtHW_VorABRech
                            TSchk = Dkt.GesamtDW_VorABRech
                        Else
                            T = Dkt.GesamtHW_NachABRech
                            TSchk = Dkt.GesamtDW_NachABRech
                        End If
                        ' For Herkunft 1, the project table is updated with the booking's own
                        ' number, status and key, which may differ from the provider's, and always
                        ' with the NachABRech gross. When the booking's status equals 70, the
                        ' operation is then unlocked through VorgangEntSperren.
                        If Dkt.Herkunft = 1 Then
                            If absBuchung.InProjektverwaltungBuchen Then quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.SetProjekteTabelle(Basis.Datenbank.SqlConnect.GetSqlConNeu, absBuchung.VorgangNr, absBuchung.VorgangStatus, Dkt.GesamtHW_NachABRech.Brutto, absBuchung.SonstKey, Dkt.DruckDatum)

                            Dim iSttusmitAnzeige As Integer = absBuchung.VorgangStatus
                            If iSttusmitAnzeige = 70 Then Projektauftrag.Datenzugriff.evrovanProjektauftrag.VorgangEntSperren(Basis.Datenbank.SqlConnect.GetSqlCon, absBuchung.VorgangNr, absBuchung.VorgangStatus, absBuchung.SonstKey, True)

                        End If
                        ' Apart from T and TSchk, every amount comes from the provider's Debi part
                        ' totals, and these are the same whichever totals VorAbzugAbschlagBuchen
                        ' selected.
                        If absBuchung.DebitorBuchen Then
                            objDebi.DebiVerw_RechnungToDebitorenNeu(Dkt.Herkunft, Dkt.SonstKey, Dkt.VorgangNr, Dkt.Sachbearbeiter, Dkt.MWSTSatzVoll, T.MWST, T.Brutto, CStr(Dkt.objAdr1.AdrNummer), Dkt.DruckDatum, Dkt.Zahlungsziel, Dkt.DebiTeilbetrag_Material.Netto, Dkt.DebiTeilbetrag_Lohn.Netto, Dkt.DebiTeilbetrag_Wartung.Netto, Dkt.DebiTeilbetrag_Sonderwartung.Netto, Dkt.DebiTeilbetrag_Fremd.Netto, Dkt.KontoNr, Dkt.Gegenkonto, absBuchung.DebitorBemerkung, Dkt.Druckwährung, absBuchung.DebitorExtBemerkung, absBuchung.DebitorBankeinzug, Dkt.Skontoziel, TSchk.Brutto, TSchk.Netto)
                        End If

                        ' The statistics entries for the provider's status and SonstKey are
                        ' removed through AdrStatistikLöschen before new entries are booked.
                        If absBuchung.StatistikBuchen Then
                            Adressen.Allgemein.AdrConnect.AdrStatistikLöschen(Dkt.VorgangStatus, Dkt.SonstKey)
                            If absBuchung.VorAbzugAbschlagBuchen Then
                                ' Address 1 is booked with the totals chosen by
                                ' VorAbzugAbschlagBuchen. The source passed is Herkunft + 1, so
                                ' Herkunft 1 becomes 2.
                                Adressen.Allgemein.AdrConnect.AdrStatistikBuchen(Dkt.objAdr1.Nummer,
                                                                                                     Dkt.DruckDatum,
                                                                                                     Dkt.Herkunft + 1,
                                                                                                     Dkt.AuftragStatus,
                                                                                                     Dkt.VorgangNr,
                                                                                                     Dkt.SonstKey,
                                                                                                     Dkt.GesamtHW_VorABRech.Netto,
                                                                                                     Dkt.GesamtHW_VorABRech.Brutto,
                                                                                                     absBuchung.StatistikBemerkung,
                                                                                                     Adressen.Allgemein.AdrGruppe.Kunde,
                                                                                                     Adressen.Allgemein.AdrGruppe.Kunde, Dkt.objAdr1.Nummer)
                            Else
                                Adressen.Allgemein.AdrConnect.AdrStatistikBuchen(Dkt.objAdr1.Nummer,
                                                                                                     Dkt.DruckDatum,
                                                                                                     Dkt.Herkunft + 1,
                                                                                                     Dkt.AuftragStatus,
                                                                                                     Dkt.VorgangNr,
                                                                                                     Dkt.SonstKey,
                                                                                                     Dkt.GesamtHW_NachABRech.Netto,
                                                                                                     Dkt.GesamtHW_NachABRech.Brutto,
                                                                                                     absBuchung.StatistikBemerkung,
                                                                                                     Adressen.Allgemein.AdrGruppe.Kunde,
                                                                                                     Adressen.Allgemein.AdrGruppe.Kunde, Dkt.objAdr1.Nummer)
                            End If
                            Dim ai As Integer
                            Dim aObj
                            ' Choose is 1-based, so ai = 2 picks objAdr2 and ai = 3 picks objAdr3;
                            ' the first slot is never used. aObj is untyped, so its Nummer is
                            ' resolved at run time.
                            For ai = 2 To 3
                                aObj = Choose(ai, Nothing, Dkt.objAdr2, Dkt.objAdr3)
                                ' Addresses 2 and 3 get their own entry only if they have a number
                                ' that differs from address 1. They always use the NachABRech
                                ' totals, even when address 1 used the VorABRech ones. For
                                ' example, objAdr3.Nummer equal to objAdr1.Nummer books nothing
                                ' for address 3.
                                If aObj.Nummer > 0 And aObj.Nummer <> Dkt.objAdr1.Nummer Then
                                    Adressen.Allgemein.AdrConnect.AdrStatistikBuchen(aObj.Nummer, Dkt.DruckDatum, Dkt.Herkunft + 1, Dkt.AuftragStatus, Dkt.VorgangNr, Dkt.SonstKey, Dkt.GesamtHW_NachABRech.Netto, Dkt.GesamtHW_NachABRech.Brutto, ProjektBuchung.Vorgänge(k - 1).StatistikBemerkung, Adressen.Allgemein.AdrGruppe.Kunde, Adressen.Allgemein.AdrGruppe.Kunde, Dkt.objAdr1.Nummer)
                                End If
                                aObj = Nothing
                            Next
                        End If
                        If absBuchung.KostenüberwachungBuchen AndAlso absBuchung.KostenüberwachungKST <> "" Then

                            ' gutschrift bei einem PA
                            If Dkt.AuftragStatus = Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
                                ' Runs only when KostenüberwachungKST is not empty. Partial
                                ' invoices are booked as a credit and everything else as a normal
                                ' entry. The first argument is "R" for Herkunft 0 and "P"
                                ' otherwise, and the date is today's date, not the print date.
                                objKost.AddBuchungGutschriftAusDebitoren(IIf(Dkt.Herkunft = 0, "R", "P") _
                                                                  , Dkt.AuftragNr _
                                                                  , Date.Today, absBuchung.KostenüberwachungKST, Dkt.GesamtHW_NachABRech.Netto, Dkt.GesamtHW_NachABRech.Brutto, "GS Nr.: " & absBuchung.SonstKey _
                                                                  , "Buchung aus Debitoren", absBuchung.SonstKey)
                            Else
                                objKost.AddBuchungAusDebitoren(IIf(Dkt.Herkunft = 0, "R", "P") _
                                                                  , Dkt.AuftragNr _
                                                                  , Date.Today, absBuchung.KostenüberwachungKST, Dkt.GesamtHW_NachABRech.Netto, Dkt.GesamtHW_NachABRech.Brutto, "Rech.Nr.: " & absBuchung.SonstKey _
                                                                  , "Buchung aus Debitoren", absBuchung.SonstKey, False)
                            End If
                        End If
                        ' Each Regie operation attached to the booking receives the ZielABA_Status
                        ' that Regie_ABAStatus returns for the provider's AuftragNr, and is then
                        ' closed.
                        If absBuchung.RegievorgaengeAbschliessen Then

                            With absBuchung
                                For Each ov As Projektauftrag.Datenzugriff.clsRegieVorgang In absBuchung.Regievorgaenge

                                    'für alle Angebotsvorgänge diesen Regievorgang abschliessen
                                    With ov
                                        .ZielABA_Status = evrovanDruckStandardTexte.Regie_ABAStatus(Dkt.AuftragNr)
                                        .VorgangAbschliessen(Basis.Datenbank.SqlConnect.GetSqlCon)
                                    End With

                                Next
                            End With
                        End If
                        absBuchung = Nothing
                    Next

                End If
                ' Runs for every provider in C derived from clsBaseProjektRegieDatenProvider,
                ' whether booked or not.
                For Each kdt As clsBaseLLDatenProvider In C
                    Dkt = TryCast(kdt, clsBaseProjektRegieDatenProvider)
                    If Not Dkt Is Nothing Then
                        Dkt.Vorgang_AfterPrinting()
                    End If
                Next
            End If

        End If

    End Sub

    ''' <summary>
    ''' Creates objDrkAllgemein on first use and attaches its six notifications to this class. Later
    ''' calls only change the output mode, so the ProgID passed at that point does not reach it.
    ''' Every call sets LetztesDokumentEingefügt, which lets the next DruckTimer_Tick end the print
    ''' loop.
    ''' </summary>
    Private Sub CheckobjDrkAllgemein(ByVal ProgID As String, ByVal AusgabeModus As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus)
        If objDrkAllgemein Is Nothing Then
            objDrkAllgemein = New clsDruckAllgemein(ProgID, AusgabeModus, Datenpfad, LokalerPfad)
            AddHandler objDrkAllgemein.VorgängeGedruckt, AddressOf Gedruckt
            objDrkAllgemein.CallBackVorschauGeschlossen = AddressOf VorschauGeschlossen
            AddHandler objDrkAllgemein.VorschauErstellt, AddressOf VorschauErstellt
            AddHandler objDrkAllgemein.PDFDateiErstellt, AddressOf PDFDateiErstellt
            AddHandler objDrkAllgemein.AusdruckErstellt, AddressOf VorgangGedruckt
            AddHandler objDrkAllgemein.PDFInEvrovanDokumenteArchivieren, AddressOf PDFDateiInEvrovanArchivieren
        Else
            objDrkAllgemein.intAusgabeModus = AusgabeModus
        End If
        objDrkAllgemein.LetztesDokumentEingefügt = True
    End Sub

    ''' <summary>
    ''' Defaults AnzeigeLongKey to 0.
    ''' </summary>
    Public Function AusgabeProjektauftrag(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal DruckDatum As Date, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String, ByVal VonNachtrag As String, ByVal BisNachtrag As String, ByVal MengeLautAufmaß As Boolean, ByVal AuchOhneAufmaßblatt As Boolean, ByVal VonAufmaßBlatt As String, ByVal BisAufmaßBlatt As String, ByVal MengeLautLieferschein As Boolean, ByVal VonLieferscheinNr As String, ByVal BisLieferscheinNr As String, ByVal AusgabeModus As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus, ByVal VorlageNr As Integer, ByVal MatBedarf_PaketeAuflösen As Boolean) As Integer
        Return AusgabeProjektauftrag(ProgID, AuftragNr, AuftragStatus, SonstKey, DruckDatum, VonLfdNummer, BisLfdNummer, VonNachtrag, BisNachtrag, MengeLautAufmaß, AuchOhneAufmaßblatt, VonAufmaßBlatt, BisAufmaßBlatt, MengeLautLieferschein, VonLieferscheinNr, BisLieferscheinNr, AusgabeModus, VorlageNr, MatBedarf_PaketeAuflösen, 0)

    End Function

    ''' <summary>
    ''' Defaults AnzahlExemplare to 1.
    ''' </summary>
    Public Function AusgabeProjektauftrag(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal DruckDatum As Date, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String, ByVal VonNachtrag As String, ByVal BisNachtrag As String, ByVal MengeLautAufmaß As Boolean, ByVal AuchOhneAufmaßblatt As Boolean, ByVal VonAufmaßBlatt As String, ByVal BisAufmaßBlatt As String, ByVal MengeLautLieferschein As Boolean, ByVal VonLieferscheinNr As String, ByVal BisLieferscheinNr As String, ByVal AusgabeModus As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus, ByVal VorlageNr As Integer, ByVal MatBedarf_PaketeAuflösen As Boolean, ByVal AnzeigeLongKey As Integer) As Integer
        Return AusgabeProjektauftrag(ProgID, AuftragNr, AuftragStatus, SonstKey, DruckDatum, VonLfdNummer, BisLfdNummer, VonNachtrag, BisNachtrag, MengeLautAufmaß, AuchOhneAufmaßblatt, VonAufmaßBlatt, BisAufmaßBlatt, MengeLautLieferschein, VonLieferscheinNr, BisLieferscheinNr, AusgabeModus, VorlageNr, MatBedarf_PaketeAuflösen, AnzeigeLongKey, 1)
    End Function

    ''' <summary>
    ''' Defaults MehrereAngeboteMöglich to False.
    ''' </summary>
    Public Function AusgabeProjektauftrag(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal DruckDatum As Date, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String, ByVal VonNachtrag As String, ByVal BisNachtrag As String, ByVal MengeLautAufmaß As Boolean, ByVal AuchOhneAufmaßblatt As Boolean, ByVal VonAufmaßBlatt As String, ByVal BisAufmaßBlatt As String, ByVal MengeLautLieferschein As Boolean, ByVal VonLieferscheinNr As String, ByVal BisLieferscheinNr As String, ByVal AusgabeModus As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus, ByVal VorlageNr As Integer, ByVal MatBedarf_PaketeAuflösen As Boolean, ByVal AnzeigeLongKey As Integer, ByVal AnzahlExemplare As Integer) As Integer
        Return AusgabeProjektauftrag(ProgID, AuftragNr, AuftragStatus, SonstKey, DruckDatum, VonLfdNummer, BisLfdNummer, VonNachtrag, BisNachtrag, MengeLautAufmaß, AuchOhneAufmaßblatt, VonAufmaßBlatt, BisAufmaßBlatt, MengeLautLieferschein, VonLieferscheinNr, BisLieferscheinNr, AusgabeModus, VorlageNr, MatBedarf_PaketeAuflösen, AnzeigeLongKey, AnzahlExemplare, False)


    End Function

    ''' <summary>
    ''' Queues one project order as a clsProjektZuDrucken and always returns 0; its data is prepared
    ''' in DatenAufbereiten only when the timer fires. Before queueing, missing running-number
    ''' bounds get defaults, and the upper bound is capped at the highest running number reported
    ''' for the order.
    ''' </summary>
    Public Function AusgabeProjektauftrag(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal DruckDatum As Date, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String, ByVal VonNachtrag As String, ByVal BisNachtrag As String, ByVal MengeLautAufmaß As Boolean, ByVal AuchOhneAufmaßblatt As Boolean, ByVal VonAufmaßBlatt As String, ByVal BisAufmaßBlatt As String, ByVal MengeLautLieferschein As Boolean, ByVal VonLieferscheinNr As String, ByVal BisLieferscheinNr As String, ByVal AusgabeModus As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus, ByVal VorlageNr As Integer, ByVal MatBedarf_PaketeAuflösen As Boolean, ByVal AnzeigeLongKey As Integer, ByVal AnzahlExemplare As Integer, ByVal MehrereAngeboteMöglich As Boolean) As Integer
        Dim LfdAP As String
        ' Queried with MehrereAngeboteMöglich before the engine is prepared and the timer started.
        LfdAP = Projektauftrag.Datenzugriff.evrovanProjektauftrag.AB_GetMaxLfdNummer(Quatero.Basis.Datenbank.SqlConnect.GetSqlCon, AuftragNr, AuftragStatus, SonstKey, MehrereAngeboteMöglich)
        CheckobjDrkAllgemein(ProgID, AusgabeModus)
        ' ProgVars may not exist yet, so the ProgID is written to it only when it does.
        If ProgVars IsNot Nothing Then ProgVars.ProgID = ProgID
        If objDruckTimer Is Nothing Then
            objDruckTimer = New System.Windows.Forms.Timer
            objDruckTimer.Interval = 500
            AddHandler objDruckTimer.Tick, AddressOf DruckTimer_Tick
        End If
        objDruckTimer.Start()

        If objInfoFrm Is Nothing Then
            objInfoFrm = New frmInfoFenster
        End If
        strProgID = ProgID
        Dim objD As New clsProjektZuDrucken
        objD.AuftragNr = AuftragNr
        objD.AuftragStatus = AuftragStatus
        objD.SonstKey = SonstKey
        objD.DruckDatum = DruckDatum
        objD.AnzahlExemplare = AnzahlExemplare
        objD.AuchOhneAufmaßblatt = AuchOhneAufmaßblatt
        objD.MehrereAngeboteMöglich = MehrereAngeboteMöglich
        ' An empty bound becomes "000001" or "999999". In VB, Nothing compares equal to an empty
        ' string, so Nothing also gets the defaults.
        objD.LfdNummer.Von = IIf(VonLfdNummer = "", "000001", VonLfdNummer)
        objD.LfdNummer.Bis = IIf(BisLfdNummer = "", "999999", BisLfdNummer)
        ' The cap compares strings, not numbers, and relies on both values having the same width.
        ' With Bis "999999" and LfdAP "000042", Bis becomes "000042"; a Bis of "000010" stays,
        ' because it sorts below "000042".
        If LfdAP <> "" Then
            If objD.LfdNummer.Bis > LfdAP Then
                objD.LfdNummer.Bis = LfdAP
            End If

        End If
        objD.NachtragKZ.Von = VonNachtrag
        objD.NachtragKZ.Bis = BisNachtrag
        objD.MengeLaufAufmaß = MengeLautAufmaß

        objD.AuchOhneAufmaßblatt = AuchOhneAufmaßblatt
        objD.AufmaßBlattNr.Von = VonAufmaßBlatt
        objD.AufmaßBlattNr.Bis = BisAufmaßBlatt
        objD.MengeLautLieferschein = MengeLautLieferschein
        objD.LieferscheinNr.Von = VonLieferscheinNr
        objD.LieferscheinNr.Bis = BisLieferscheinNr
        objD.Ausgabemodus = AusgabeModus
        objD.VorlageNr = VorlageNr
        objD.Materialbedarf_PaketeAuflösen = MatBedarf_PaketeAuflösen
        objD.AnzeigeLongKey = AnzeigeLongKey
        ' Only queued here; the timer was already started above.
        objColDatenAufzubereiten.Add(objD)
        Return 0
    End Function

    ''' <summary>
    ''' Passes straight through to objDrkAllgemein, which exists only after an output method has
    ''' run.
    ''' </summary>
    Public Sub StartDruckschleife()
        objDrkAllgemein.StartDruckschleife()
    End Sub

    Public Sub EndeDruckschleife()
        objDrkAllgemein.EndeDruckschleife()
    End Sub

    ''' <summary>
    ''' Shuts down the engine object, detaches the handlers for printed operations and PDF files,
    ''' drops the object and resets the module globals. An error from the shutdown or the reset is
    ''' shown in a message box and does not stop the remaining steps.
    ''' </summary>
    Public Sub EndDruckengine()
        Try
            objDrkAllgemein.EndDruckengine()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        RemoveHandler objDrkAllgemein.VorgängeGedruckt, AddressOf Gedruckt
        RemoveHandler objDrkAllgemein.AusdruckErstellt, AddressOf VorgangGedruckt
        RemoveHandler objDrkAllgemein.PDFDateiErstellt, AddressOf PDFDateiErstellt
        objDrkAllgemein = Nothing
        Try
            modDruckengine.ResetGlobals()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Queues a cost-control report. Only FormNummer 1605 adds a clsSollIstSummenUebersicht to the
    ''' Regie queue; for any other number the engine is prepared and the timer started, but nothing
    ''' is queued. UnterschriftForm is reset to Nothing.
    ''' </summary>
    Public Sub KostenueberwachungAuswertung(ByVal ProgID As String, ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal AusgabeModus As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus)
        CheckobjDrkAllgemein(ProgID, AusgabeModus)
        objDrkAllgemein.UnterschriftForm = Nothing
        If objDruckTimer Is Nothing Then
            objDruckTimer = New System.Windows.Forms.Timer
            objDruckTimer.Interval = 500
            AddHandler objDruckTimer.Tick, AddressOf DruckTimer_Tick
        End If
        objDruckTimer.Start()

        If objInfoFrm Is Nothing Then
            objInfoFrm = New frmInfoFenster
        End If
        strProgID = ProgID
        If FormNummer = 1605 Then
            Dim obj As New clsSollIstSummenUebersicht(ProgID, VorlageNr)
            obj.VorschauAnsichtOptionen = TypPreviewAnzeigeOptionen.AlleMöglichkeiten
            objColRegieDatenAufzubereiten.Add(obj)
        End If
    End Sub
    ''' <summary>
    ''' Queues a caller-supplied provider on the Regie queue with all preview options set. At the
    ''' next tick it is added to objDrkAllgemein like a Regie operation.
    ''' </summary>
    Public Sub BerichtErzeugen(ByVal ProgID As String, ByVal VorlageNr As Integer, ByVal AusgabeModus As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus, ByVal DP As clsBaseLLDatenProvider)

        CheckobjDrkAllgemein(ProgID, AusgabeModus)
        objDrkAllgemein.UnterschriftForm = Nothing
        If objDruckTimer Is Nothing Then
            objDruckTimer = New System.Windows.Forms.Timer
            objDruckTimer.Interval = 500
            AddHandler objDruckTimer.Tick, AddressOf DruckTimer_Tick
        End If
        objDruckTimer.Start()

        If objInfoFrm Is Nothing Then
            objInfoFrm = New frmInfoFenster
        End If
        strProgID = ProgID
        DP.VorschauAnsichtOptionen = TypPreviewAnzeigeOptionen.AlleMöglichkeiten
        objColRegieDatenAufzubereiten.Add(DP)


    End Sub

    ''' <summary>
    ''' Each new instance applies the current connection string to the settings and to the
    ''' data-access helpers before any output call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        SetDBConnectString(Basis.Datenbank.SqlConnect.GetConnectionString)
        clsDBConnect.SetDBConnectString(Basis.Datenbank.SqlConnect.GetConnectionString)
    End Sub


    'The one and only instance of this class and a public 
    'function to get a reference to it.
    Private Shared Instance As evrovanDruckengine
    ''' <summary>
    ''' Returns the instance cached in Instance, creating it on the first call. Later callers get
    ''' the same object and therefore share its queues and engine.
    ''' </summary>
    Public Shared Function GetActiveObject() As evrovanDruckengine
        Try
            If Not Instance Is Nothing Then
                GetActiveObject = Instance
                Exit Function
            End If

            Dim TheObject As Object = Nothing
            If Not TheObject Is Nothing Then
                GetActiveObject = CType(TheObject, evrovanDruckengine)
            Else
                Instance = New evrovanDruckengine
                GetActiveObject = Instance
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Calls the CreateFormulartyp methods of both form classes, each with a connection from
    ''' SqlConnect.GetSqlCon; nothing else is done here.
    ''' </summary>
    Public Sub CheckFormulartypen()
        clsProjektauftragLagermengenCheck.CreateFormulartyp(Basis.Datenbank.SqlConnect.GetSqlCon)
        clsREBImportNichtVerarbeitbar.CreateFormulartyp(Basis.Datenbank.SqlConnect.GetSqlCon)
    End Sub
End Class
