' Sets up printing for one shared instance per output mode and sends each added data provider down
' one of three paths chosen by that mode. The paths are an Excel export driven by a format file
' from the form export table, a print queue that asks for a printer once, or collection into the
' preview. Chosen tray settings, the restriction and the cancel flags stay set across AddDocument
' calls until Reset or EndDruckengine clears them. Events from the inherited receiver reset and
' report the printed providers, and archive messages from each provider's docbox provider are
' shown in one summary box. A shared registry maps form and template numbers to provider types for
' design mode.
Option Compare Text

Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry

Public Class clsDruckAllgemein
    Inherits clsLLDruckDatenEmpfänger

    ''' <summary>
    ''' One slot per output mode, indexed by the mode's numeric value, so the value must lie between
    ''' 0 and 8; slots are filled lazily by the getter below.
    ''' </summary>
    Public Shared objDruckAllgemein(8) As clsDruckAllgemein

    Public Shared Property DruckAllgemein(ByVal Modus As evrovanDruckAusgabeModus) As clsDruckAllgemein
        Get
            ' The application's data and local paths only take effect when this call creates the
            ' instance for the mode.
            Return DruckAllgemein(Modus, Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)
        End Get
        Set(ByVal value As clsDruckAllgemein)
            objDruckAllgemein(Modus) = value
        End Set
    End Property

    Public Shared Property DruckAllgemein(ByVal Modus As evrovanDruckAusgabeModus, ByVal DatenPfad As String, ByVal LokalerPfad As String) As clsDruckAllgemein
        Get
            ' Lazy creation: the paths matter only on the first call for a mode, and later calls
            ' return the existing instance even if they pass other paths.
            If objDruckAllgemein(Modus) Is Nothing Then
                objDruckAllgemein(Modus) = New clsDruckAllgemein(Modus, DatenPfad, LokalerPfad)
            End If

            Return objDruckAllgemein(Modus)
        End Get
        Set(ByVal value As clsDruckAllgemein)
            ' Assigning Nothing makes the next get build a fresh instance for that mode.
            objDruckAllgemein(Modus) = value
        End Set
    End Property

    ''' <summary>
    ''' While this and objEingrenzung are both Nothing, print mode has no printer choice yet and
    ''' AddDocument opens the printer dialog.
    ''' </summary>
    Private objSchachteinstellungFürDruck As clsBaseDruckerSchacht
    Private objEingrenzung As clsDruckEingrenzungen
    ''' <summary>
    ''' Once True, print mode skips every further document until Reset clears it.
    ''' </summary>
    Private blnDruckAbgebrochen As Boolean
    Private blnInWPFAppIntegrieren As Boolean

    Public Property EloFrageBereitsgestellt As Boolean
    Public Property EloFrageAntwort As EvrovanMsgBoxResult

    Public Event VorgängeGedruckt(ByVal C As Collection)
    Public Event VorgängeInEvrovanDokumenteArchivieren(ByVal c As Collection)

    ''' <summary>
    ''' Gibt eine Collection der übergebenen Vorgänge (DatenProvider-Klasse) zurück;
    ''' hauptsächlich für externe Verarbeitung gedacht.
    ''' </summary>
    ''' <param name="Gedruckte">Sollen die bereits gedruckten Vorgänge enthalten sein?</param>
    ''' <param name="MitErstellterPDF">Sollen die als PDF erstellten Vorgänge enthalten sein?</param>
    ''' <param name="MitErstellterEMail">Sollen die als eMail erstellten Vorgänge enthalten sein?</param>
    Public Function GetVorgänge(ByVal Gedruckte As Boolean, ByVal MitErstellterPDF As Boolean, ByVal MitErstellterEMail As Boolean) As Collection
        Dim myColVorgänge As Collection
        Dim myVorgangProvider As clsBaseLLDatenProvider

        myColVorgänge = New Collection()

        For Each myVorgangProvider In objColVorgänge
            ' Or evaluates all three tests; a provider is included when it matches any requested
            ' flag, so passing three False values returns an empty collection.
            If (Gedruckte AndAlso myVorgangProvider.VorgangGedruckt) Or _
               (MitErstellterPDF AndAlso myVorgangProvider.PDFErstellt) Or _
               (MitErstellterEMail AndAlso myVorgangProvider.eMailErstellt) Then
                myColVorgänge.Add(myVorgangProvider)
            End If
        Next

        Return myColVorgänge
    End Function


    ''' <summary>
    ''' Die Vorschau wird geschlossen (Überschreibt die geerbte Sub).
    ''' </summary>
    Public Overrides Sub VorschauFensterClose(ByVal sender As Object, ByVal E As System.Windows.Forms.FormClosedEventArgs)
        Dim myVorgänge As Collection
        Dim objVorgang As clsBaseLLDatenProvider

        myVorgänge = GetVorgänge(True, ProgVars.PDFWieAusdruckBehandeln, ProgVars.MailWieAusdruckBehandeln)

        MyBase.VorschauFensterClose(sender, E)

        ' Es sollen nur die Vorgänge nicht vorhanden sein, die vorher nicht verabeitet wurden.
        ' Alle anderen Vorgänge sind bereits mit dem Inhalt für den Export befüllt und müssen
        ' bestehen bleiben.

        For Each objVorgang In objColVorgänge
            objVorgang.DruckMaster = Nothing
        Next

    End Sub

    ''' <summary>
    ''' Druckerauswahl anzeigen
    ''' </summary>
    Private Sub DruckerWählen(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal AnzahlExemplare As Integer)
        ' Preset to cancelled so that closing the dialog without either OK event counts as a
        ' cancel.
        Dim objDruckerauswahl As frmDruckerauswahl
        Dim objSchacht As clsProjektRegieDruckerSchacht

        objDruckerauswahl = New frmDruckerauswahl
        blnDruckAbgebrochen = True

        AddHandler objDruckerauswahl.CancelDruckerauswahl, AddressOf DruckerAuswahlAbgebrochen
        AddHandler objDruckerauswahl.OKDruckerAusVorlage, AddressOf DruckerAusVorlageGewählt
        AddHandler objDruckerauswahl.OKDruckerauswahl, AddressOf Druckergewählt

        objSchacht = New clsProjektRegieDruckerSchacht(FormNummer, VorlageNr)
        ' Prefills the dialog with the tray settings stored for this form and template pair.
        objDruckerauswahl.Schacht(True) = objSchacht.Schachteinstellungen

        ' An explicit copy count above zero wins; zero or less falls back to the copy count stored
        ' with the tray settings.
        If AnzahlExemplare > 0 Then
            objDruckerauswahl.AnzahlExemplare.Value = AnzahlExemplare
        Else
            objDruckerauswahl.AnzahlExemplare.Value = objSchacht.AnzahlKopien
        End If

        ' Modal call; one of the three handlers has set the cancel flag, tray and restriction by
        ' the time it returns.
        objDruckerauswahl.ShowDialog()

        ' Handlers are detached so the dialog's events no longer refer back to this instance.
        RemoveHandler objDruckerauswahl.OKDruckerauswahl, AddressOf Druckergewählt
        RemoveHandler objDruckerauswahl.OKDruckerAusVorlage, AddressOf DruckerAusVorlageGewählt
        RemoveHandler objDruckerauswahl.CancelDruckerauswahl, AddressOf DruckerAuswahlAbgebrochen

        ' Lets pending window messages run once the dialog has closed, before printing continues.
        Application.DoEvents()
    End Sub

    Private Sub DruckerAuswahlAbgebrochen()
        blnDruckAbgebrochen = True
    End Sub

    Private Sub DruckerAusVorlageGewählt(ByVal Eingrenzung As clsDruckEingrenzungen)
        objEingrenzung = Eingrenzung
        ' A template choice clears the tray, yet the restriction alone stops the dialog from
        ' opening again for later documents.
        objSchachteinstellungFürDruck = Nothing
        blnDruckAbgebrochen = False
    End Sub

    Private Sub Druckergewählt(ByVal D As clsBaseDruckerSchacht, ByVal Eingrenzung As clsDruckEingrenzungen)
        objEingrenzung = Eingrenzung
        objSchachteinstellungFürDruck = D
        blnDruckAbgebrochen = False
    End Sub

    Public Overloads Sub AddDocument(ByVal DatenProvider As clsBaseLLDatenProvider, ByVal ParentPreviewNode As clsVorschauTreeViewNode)
        AddDocument(DatenProvider, DatenProvider.Ausgabebezeichnung, ParentPreviewNode)
    End Sub

    Public Overloads Sub AddDocument(ByVal DatenProvider As clsBaseLLDatenProvider)
        AddDocument(DatenProvider, DatenProvider.Ausgabebezeichnung)
    End Sub

    ''' <summary>
    ''' Set by the info window's cancel button and cleared whenever a new info window is opened.
    ''' </summary>
    Private blnStapelVerarbeitungAbbrechen As Boolean = False
    Private Sub StapelVerrarbeitungAbbruchClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        blnStapelVerarbeitungAbbrechen = True
    End Sub

    Private Sub InfoFensterClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' Detaches the handlers added in VerarbeitungStapelInfo before the window goes away.
        RemoveHandler objInfoForm.cmdCancel.Click, AddressOf StapelVerrarbeitungAbbruchClick
        RemoveHandler objInfoForm.FormClosing, AddressOf InfoFensterClosing
        RemoveHandler objInfoForm.FormClosed, AddressOf InfoFensterClosed

    End Sub

    Private Sub InfoFensterClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        objInfoForm = Nothing
    End Sub

    Private Sub VerarbeitungStapelInfo(ByVal Text As String)
        ' The first call opens the info window and starts a new batch with the cancel flag
        ' cleared; later calls only update its text.
        If IsNothing(objInfoForm) Then
            objInfoForm = New frmInfoFenster()
            objInfoForm.Show()
            blnStapelVerarbeitungAbbrechen = False
            AddHandler objInfoForm.cmdCancel.Click, AddressOf StapelVerrarbeitungAbbruchClick
            AddHandler objInfoForm.FormClosing, AddressOf InfoFensterClosing
            AddHandler objInfoForm.FormClosed, AddressOf InfoFensterClosed
        End If

        objInfoForm.SetInfoText(Text)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Collects each provider the base class reports as printed; the collection is reset through
    ''' InitGedruckteVorgänge when printing starts.
    ''' </summary>
    Private Sub AusdruckFürDocumentErstellt(ByVal DatenProvider As clsBaseLLDatenProvider) Handles MyBase.AusdruckErstellt

        objColVorgängeGedruck.Add(DatenProvider)

    End Sub

    Public Overrides Sub AddDocument(ByVal DatenProvider As clsBaseLLDatenProvider, ByVal Ausgabebezeichnung As String)

        AddDocument(DatenProvider, Ausgabebezeichnung, Nothing)

    End Sub

    Public Overrides Sub AddDocument(ByVal DatenProvider As clsBaseLLDatenProvider, ByVal Ausgabebezeichnung As String, ByVal ParentPreviewNode As clsVorschauTreeViewNode)
        ' Every mode links the provider to this instance first.
        DatenProvider.DruckMaster = Me

        ' Export mode: looks up the export entry of type 1 for the form and template and uses the
        ' first row's format file, or an empty string when no row exists.
        If intAusgabeModus = evrovanDruckAusgabeModus.MaxAusgabeModus Then
            Dim objExcelDruck As clsExcelDruckDatenEmpfänger
            objExcelDruck = New clsExcelDruckDatenEmpfänger
            Dim objTbl As tblAuftrag_Formular_Export.Auftrag_Formular_ExportDataTable
            Dim objExportdatei As String = ""
            With New tblAuftrag_Formular_ExportTableAdapters.Auftrag_Formular_ExportTableAdapter
                objTbl = .GetDataByStatus_Vorlage_ExportTyp(DatenProvider.FormNummer, DatenProvider.VorlageNr, 1)
            End With
            If objTbl.Rows.Count > 0 Then
                objExportdatei = UtilString.NZ(objTbl.Rows(0)("Formatdatei"))
            End If
            objExcelDruck.StartExport(DatenProvider, objExportdatei)
        ElseIf intAusgabeModus = evrovanDruckAusgabeModus.Drucken Then
            ' The provider is queued before the cancel checks, so skipped documents still get
            ' their archive messages shown and are still detached later.
            objColVorgänge.Add(DatenProvider)

            ' Verarbeitung Stapel abbrochen?
            If blnStapelVerarbeitungAbbrechen Then
                If Not IsNothing(objInfoForm) Then
                    ' Drucken ist über, Infofenster schließen
                    objInfoForm.Close()
                End If
                Exit Sub
            End If

            If blnDruckAbgebrochen Then
                Exit Sub
            End If
            ' The dialog appears only when neither a tray nor a restriction is set; later
            ' documents reuse the first choice.
            If IsNothing(objSchachteinstellungFürDruck) And IsNothing(objEingrenzung) Then
                DruckerWählen(DatenProvider.FormNummer, DatenProvider.VorlageNr, DatenProvider.AnzahlExemplare)
            End If

            ' Checked again because the dialog may just have set the cancel flag.
            If Not blnDruckAbgebrochen Then
                MyBase.AddDocument(DatenProvider, Ausgabebezeichnung, objSchachteinstellungFürDruck, objEingrenzung, Nothing)
            End If
        Else
            ' Vorschaumodus
            If blnStapelVerarbeitungAbbrechen Then
                Exit Sub
            End If

            ' A new preview starts with empty collections, while documents added during an open
            ' preview accumulate.
            If Not PreviewIstGeöffnet() Then
                objColVorgänge = New Collection
                objColVorgängeGedruck = New Collection
            End If

            objColVorgänge.Add(DatenProvider)

            MyBase.AddDocument(DatenProvider, Ausgabebezeichnung, ParentPreviewNode)

        End If
    End Sub

    Public Sub New(ByVal AusgabeModus As evrovanDruckAusgabeModus, ByVal DatenPfad As String, ByVal LokalerPfad As String)
        Me.New(AusgabeModus, DatenPfad, LokalerPfad, False)
    End Sub

    Public Sub New(ByVal AusgabeModus As evrovanDruckAusgabeModus, ByVal DatenPfad As String, ByVal LokalerPfad As String, ByVal InWPFAppIntegrieren As Boolean)
        ' An empty ProgID makes the main constructor fall back to the global ProgID.
        Me.New("", AusgabeModus, DatenPfad, LokalerPfad)
        blnInWPFAppIntegrieren = InWPFAppIntegrieren
    End Sub

    Public Sub New(ByVal ProgID As String, ByVal AusgabeModus As evrovanDruckAusgabeModus, ByVal DatenPfad As String, ByVal LokalerPfad As String)
        Me.New(ProgID, AusgabeModus, DatenPfad, LokalerPfad, False)
    End Sub

    Public Sub New(ByVal ProgID As String, ByVal AusgabeModus As evrovanDruckAusgabeModus, ByVal DatenPfad As String, ByVal LokalerPfad As String, ByVal InWpfIntegrieren As Boolean)
        MyBase.New(AusgabeModus, InWpfIntegrieren)

        Dim myProgVars As New clsProgVars()
        myProgVars.DatenPfad = DatenPfad
        myProgVars.LokalerPfad = LokalerPfad
        If ProgID = "" Then
            myProgVars.ProgID = Quatero.Basis.App.Globals.ProgID
        Else
            myProgVars.ProgID = ProgID
        End If

        ' Passes paths and program ID to the inherited receiver before the engine is given its
        ' database connection string.
        SetProgVars(myProgVars)
        myProgVars = Nothing

        evrovanDruckengine.SetDBConnectString(SqlConnect.GetConnectionString())

    End Sub

    Public Sub EndDruckengine()
        If Not IsNothing(objPreview) Then
            ' Errors while closing are ignored so that dispose and the cleanup below still run.
            Try
                objPreview.Close()
            Catch ex As Exception

            End Try

            objPreview.Dispose()
            objPreview = Nothing
        End If

        ' Detaches each provider from this instance and from its current receiver before the
        ' collection is dropped.
        For Each objVorgang As clsBaseLLDatenProvider In objColVorgänge
            objVorgang.DruckMaster = Nothing
            objVorgang.AktDatenEmpfänger = Nothing
        Next

        objColVorgänge = Nothing
        objSchachteinstellungFürDruck = Nothing
        objEingrenzung = Nothing
        objInfoForm = Nothing

    End Sub

    Private blnLetztesDokumentEingefügt As Boolean = False
    Public Property LetztesDokumentEingefügt() As Boolean
        Set(ByVal value As Boolean)
            blnLetztesDokumentEingefügt = value
        End Set
        Get
            Return blnLetztesDokumentEingefügt
        End Get
    End Property

    Public Sub StartDruckschleife()
        ' Marks the start of a print loop; EndeDruckschleife sets the flag again.
        blnLetztesDokumentEingefügt = False
    End Sub

    Public Sub EndeDruckschleife()
        ' In the minimum mode the loop ends without setting the flag or showing archive messages.
        If intAusgabeModus = evrovanDruckAusgabeModus.MinAusgabeModus Then Exit Sub

        blnLetztesDokumentEingefügt = True
        ArchiviertMeldungAusgeben()
    End Sub

    Private Sub clsDruckAllgemein_EndeAusdruckeErstellt() Handles MyBase.EndeAusdruckeErstellt
        ' Archive messages come first, then the printed providers are reported to listeners.
        ArchiviertMeldungAusgeben()

        RaiseEvent VorgängeGedruckt(objColVorgängeGedruck)
    End Sub

    Private Sub clsDruckAllgemein_StartAusdrucke(ByVal Jobs As Collection) Handles MyBase.StartAusdrucke

        InitGedruckteVorgänge()

    End Sub

    Private Sub ArchiviertMeldungAusgeben()
        If Not objColVorgänge Is Nothing Then
            If objColVorgänge.Count > 0 Then
                Dim Meldung As String
                Dim Icon As Microsoft.VisualBasic.MsgBoxStyle
                Dim NumDokumente As Integer

                Meldung = ""
                Icon = vbInformation
                NumDokumente = 0

                For Each objDoc In objColVorgänge
                    ' Entries that are not providers are skipped by the TryCast.
                    Dim objBaseDoc As clsBaseLLDatenProvider = TryCast(objDoc, clsBaseLLDatenProvider)

                    If Not objBaseDoc Is Nothing Then
                        If Not objBaseDoc.DocboxProvider Is Nothing Then
                            If Not objBaseDoc.DocboxProvider.StapelMeldungen Is Nothing Then
                                If objBaseDoc.DocboxProvider.StapelMeldungen.Count > 0 Then
                                    ' Any style other than information replaces the icon, so the
                                    ' last provider with a different style decides the icon.
                                    If Not objBaseDoc.DocboxProvider.StapelMeldungenMsgBoxStyle = vbInformation Then
                                        Icon = objBaseDoc.DocboxProvider.StapelMeldungenMsgBoxStyle
                                    End If

                                    For Each MeldungText As String In objBaseDoc.DocboxProvider.StapelMeldungen
                                        Meldung = Meldung & vbCrLf & " - " & MeldungText & vbCrLf
                                        ' Counts messages, not providers: provider A with two
                                        ' messages and provider B with one give "3 Dokument(e)".
                                        NumDokumente += 1
                                    Next
                                    ' Messages are cleared and the style reset so a later call
                                    ' does not show them again.
                                    objBaseDoc.DocboxProvider.StapelMeldungen.Clear()

                                    objBaseDoc.DocboxProvider.StapelMeldungenMsgBoxStyle = vbInformation
                                End If
                            End If
                        End If
                    End If
                Next

                ' With no messages at all, no box is shown.
                If NumDokumente > 0 Then
                    Dim mel As String = String.Format("{0} Dokument(e) wurden archiviert." & vbCrLf & "{1}", NumDokumente, Meldung)

                    MsgBox(mel, Icon, "Quatero Docbox - Information")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clears the printer choice and the cancel flag, so the next print-mode document opens the
    ''' printer dialog again.
    ''' </summary>
    Public Sub Reset()
        blnDruckAbgebrochen = False
        objSchachteinstellungFürDruck = Nothing
        objEingrenzung = Nothing
    End Sub

    ''' <summary>
    ''' Maps the key "form;template" to a provider type; created on first registration.
    ''' </summary>
    Private Shared objColDatenProvider As Collection

    Public Shared Sub RegisterDatenproviderFürEntwurf(ByVal FormNummer As Integer, ByVal Datenprovider As System.Type)
        RegisterDatenproviderFürEntwurf(FormNummer, 0, Datenprovider)
    End Sub

    Public Shared Sub RegisterDatenproviderFürEntwurf(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal Datenprovider As System.Type)
        If IsNothing(objColDatenProvider) Then
            objColDatenProvider = New Collection()
        End If

        ' The key for form 12 without a template is "12;0"; the first registration for a key wins
        ' and duplicates are ignored.
        If objColDatenProvider.Contains(FormNummer & ";" & VorlageNr) Then
            Exit Sub
        End If

        objColDatenProvider.Add(Datenprovider, FormNummer & ";" & VorlageNr)

    End Sub

    Public Shared Function GetRegisteredDatenproviderFürEntwurf(ByVal FormNummer As Integer, ByVal VorlageNr As Integer) As clsBaseLLDatenProvider
        If Not IsNothing(objColDatenProvider) Then
            Try
                If objColDatenProvider.Contains(FormNummer & ";" & VorlageNr) Then
                    ' An exact match is constructed with form and template number, but template 0
                    ' is passed as 1: a request for (12, 0) builds the "12;0" type with (12, 1).
                    Dim DataProvider = Activator.CreateInstance(CType(objColDatenProvider(FormNummer & ";" & VorlageNr), Type), FormNummer, IIf(VorlageNr = 0, 1, VorlageNr))

                    Return DataProvider
                ElseIf VorlageNr > 0 Then
                    If objColDatenProvider.Contains(FormNummer & ";0") Then
                        Dim DataProvider = Activator.CreateInstance(CType(objColDatenProvider(FormNummer & ";0"), Type), FormNummer, VorlageNr)

                        Return DataProvider
                    End If
                End If
            Catch ex As Exception

            End Try
        End If

        ' Reached when nothing is registered, no key matches, or creating the instance threw.
        Return Nothing
    End Function
End Class
