' Collects documents from data providers and sends each to a print run, a preview or a file
' export, depending on the output mode of the instance, with one shared instance cached per mode.
' In print mode the chosen tray and restriction are kept across the documents of a batch, so the
' selection step runs only while both are empty, and abort flags set by the selection and
' info-window handlers stop further documents. Documents the base reports as printed are gathered
' and handed out through VorgängeGedruckt when the base signals the end of the run. EndDruckengine
' and the preview close handler detach the providers from this instance.
Imports lorreZo.clsLLDruckDatenEmpfänger
Imports Belletra.POS.Module_Reports_Misc
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank.Datenzugriff
Imports Quatero.Basis.Datenbank
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Datentypen.UtilString

Public Class clsDruckAllgemein
    Inherits clsLLDruckDatenEmpfänger
    ''' <summary>
    ''' One cached slot per output mode, indexed by the enum value, so a mode value outside 0 to 8
    ''' raises an index error.
    ''' </summary>
    Public Shared objDruckAllgemein() As clsDruckAllgemein = {Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing}
    Public Event VorgängeGedruckt(ByVal C As Collection)
    Public Event VorgängeInEvrovanDokumenteArchivieren(ByVal c As Collection)
    Public Shared Property DruckAllgemein(Modus As BelletraDruckAusgabeModus) As clsDruckAllgemein
        Get
            ' Delegates with the global data and local paths, so callers that don't care about
            ' paths share the same cached instance.
            Return DruckAllgemein(Modus, GlobalVar.Datenpfad, GlobalVar.LokalerPfad)
        End Get
        Set(value As clsDruckAllgemein)
            objDruckAllgemein(Modus) = value
        End Set
    End Property
    Public Shared Property DruckAllgemein(Modus As BelletraDruckAusgabeModus, DatenPfad As String, LokalerPfad As String) As clsDruckAllgemein
        Get
            ' Creates the instance lazily on first access for a mode; the paths only matter for
            ' that first creation and are ignored once the slot is filled.
            If objDruckAllgemein(Modus) Is Nothing Then
                objDruckAllgemein(Modus) = New clsDruckAllgemein(Modus, DatenPfad, LokalerPfad)
            End If
            Return objDruckAllgemein(Modus)
        End Get
        Set(value As clsDruckAllgemein)
            objDruckAllgemein(Modus) = value
        End Set
    End Property
#Region "Klassenvariablen"
    Public Property EloFrageBereitsgestellt As Boolean
    Public Property EloFrageAntwort As EvrovanMsgBoxResult
#End Region
#Region "Methoden"
    Public Function GetVorgänge(ByVal Gedruckte As Boolean, ByVal MitErstellterPDF As Boolean, ByVal MitErstellterEMail As Boolean) As Collection
        Dim Result As New Collection
        For Each objDoc As clsBaseLLDatenProvider In objColVorgänge
            ' A provider is kept if any requested flag matches; e.g. with Gedruckte True and the
            ' PDF flag False, a provider that only has PDFErstellt set is left out.
            If (Gedruckte AndAlso objDoc.VorgangGedruckt) Or (MitErstellterPDF AndAlso objDoc.PDFErstellt) Or (MitErstellterEMail AndAlso objDoc.eMailErstellt) Then
                Result.Add(objDoc)
            End If
        Next
        Return Result
    End Function
    Public Overrides Sub VorschauFensterClose(sender As Object, E As System.Windows.Forms.FormClosedEventArgs)
        Dim GedruckteVorgängeZumZeitpunktSchließen = GetVorgänge(True, PDFWieAusdruckBehandeln, MailWieAusdruckBehandeln)
        MyBase.VorschauFensterClose(sender, E)

        ' After the base has handled the close, every provider drops its back reference to this
        ' instance.
        For Each objDoc As clsBaseLLDatenProvider In objColVorgänge
            objDoc.DruckMaster = Nothing
        Next
    End Sub
    Private Sub DruckerWählen(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal AnzahlExemplare As Integer)
    End Sub
    Private Sub DruckerAuswahlAbgebrochen()
        ' Checked by AddDocument in print mode, so later documents of the same batch are skipped.
        blnDruckAbgebrochen = True
    End Sub
    Private Sub DruckerAusVorlageGewählt(ByVal Eingrenzung As clsDruckEingrenzungen)
        objEingrenzung = Eingrenzung
        ' The tray is cleared so only the restriction from the template drives the print, and the
        ' abort flag is reset so the batch continues.
        objSchachteinstellungFürDruck = Nothing
        blnDruckAbgebrochen = False
    End Sub
    Private Sub Druckergewählt(ByVal D As clsBaseDruckerschacht, ByVal Eingrenzung As clsDruckEingrenzungen)
        objEingrenzung = Eingrenzung
        objSchachteinstellungFürDruck = D
        blnDruckAbgebrochen = False
    End Sub
    ''' <summary>
    ''' Mit dieser Methode ist es möglich anzugeben, welcher Knoten in der 
    ''' Vorschauanzeige der Elternknoten für das Dokument wird. Dies ist bei
    ''' mehreren AUsgabemedien sinnvoll. Wird kein Elternknoten übergeben, hängt 
    ''' sich das Dokument an den Elternknoten seines Ausgabemediums.
    ''' </summary>
    ''' <param name="DatenProvider"></param>
    ''' <param name="ParentPreviewNode"></param>
    Public Overloads Sub AddDocument(ByVal DatenProvider As clsBaseLLDatenProvider, ByVal ParentPreviewNode As clsVorschauTreeViewNode)
        AddDocument(DatenProvider, DatenProvider.Ausgabebezeichnung, ParentPreviewNode)
    End Sub
    Public Overloads Sub AddDocument(ByVal DatenProvider As clsBaseLLDatenProvider)
        AddDocument(DatenProvider, DatenProvider.Ausgabebezeichnung)
    End Sub
    Private Sub StapelVerrarbeitungAbbruchClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Read by AddDocument, which then stops adding documents and closes the info window.
        blnStapelVerarbeitungAbbrechen = True
    End Sub
    Private Sub InfoFensterClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' Unhooks the handlers so the closing form no longer calls back into this instance.
        RemoveHandler objInfoForm.cmdCancel.Click, AddressOf StapelVerrarbeitungAbbruchClick
        RemoveHandler objInfoForm.FormClosing, AddressOf InfoFensterClosing
        RemoveHandler objInfoForm.FormClosed, AddressOf InfoFensterClosed
    End Sub
    Private Sub InfoFensterClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' Clearing the reference lets the next VerarbeitungStapelInfo call treat the window as new
        ' and reset the abort flag.
        objInfoForm = Nothing
    End Sub
    Private Sub VerarbeitungStapelInfo(ByVal Text As String)
        If IsNothing(objInfoForm) Then
            blnStapelVerarbeitungAbbrechen = False
            AddHandler objInfoForm.cmdCancel.Click, AddressOf StapelVerrarbeitungAbbruchClick
            AddHandler objInfoForm.FormClosing, AddressOf InfoFensterClosing
            AddHandler objInfoForm.FormClosed, AddressOf InfoFensterClosed
        End If
        objInfoForm.SetInfoText(Text)
        ' Pumps the message loop so a Cancel click can be processed while the batch is still
        ' running.
        Application.DoEvents()
    End Sub
    Private Sub AusdruckFürDocumentErstellt(ByVal DatenProvider As clsBaseLLDatenProvider) Handles MyBase.AusdruckErstellt
        ' Collected here and passed on in VorgängeGedruckt when the base signals the end of the
        ' run.
        objColVorgängeGedruck.Add(DatenProvider)
    End Sub
    Public Overrides Sub AddDocument(ByVal DatenProvider As clsBaseLLDatenProvider, ByVal Ausgabebezeichnung As String)
        AddDocument(DatenProvider, Ausgabebezeichnung, Nothing)
    End Sub
    Public Overrides Sub AddDocument(ByVal DatenProvider As clsBaseLLDatenProvider, ByVal Ausgabebezeichnung As String, ByVal ParentPreviewNode As clsVorschauTreeViewNode)
        DatenProvider.DruckMaster = Me
        ' In the highest mode the document is exported through a separate receiver instead of
        ' being printed or previewed, and it is not added to the process collection.
        If intAusgabeModus = BelletraDruckAusgabeModus.MaxAusgabeModus Then
            Dim objExpDatenEmpfänger As New lorreZo.clsExcelDruckDatenEmpfänger
            'Wir müssen hier die Datei der Export-Vorlage anhand des Export-Typs suchen
            Dim datAuftrag_Formular_Export As tblAuftrag_Formular_Export.Auftrag_Formular_ExportDataTable,
                Formatdatei As String = ""
            With New tblAuftrag_Formular_ExportTableAdapters.Auftrag_Formular_ExportTableAdapter
                datAuftrag_Formular_Export = .GetDataByStatus_Vorlage_ExportTyp(DatenProvider.FormNummer, DatenProvider.VorlageNr, clsLLDruckDatenEmpfänger.ExportTypen.Excel)
            End With
            ' Without a matching template row the export starts with an empty format file name.
            If datAuftrag_Formular_Export.Rows.Count > 0 Then
                Formatdatei = NZ(datAuftrag_Formular_Export.Rows(0).Item("Formatdatei"))
            End If
            objExpDatenEmpfänger.StartExport(DatenProvider, Formatdatei)
        Else
            If intAusgabeModus = BelletraDruckAusgabeModus.Drucken Then
                ' The provider is recorded before the abort checks, so even documents skipped
                ' after a cancel are in the collection.
                objColVorgänge.Add(DatenProvider)
                If blnStapelVerarbeitungAbbrechen Then
                    If Not IsNothing(objInfoForm) Then
                        objInfoForm.Close()
                    End If
                    Exit Sub
                End If
                If blnDruckAbgebrochen Then Exit Sub 'In diesem Fall hat der Anwender den Druckvorgang abgebrochen, während ein Stapel gedruckt wurde.
                'Wenn die für den Druck benötigte Informationen fehlen, rutschen wir hier rein:
                If IsNothing(objSchachteinstellungFürDruck) And IsNothing(objEingrenzung) Then
                    DruckerWählen(DatenProvider.FormNummer, DatenProvider.VorlageNr, DatenProvider.AnzahlExemplare)
                End If
                ' Checked again after the selection step so that a cancelled selection stops
                ' before the document reaches the base print.
                If blnDruckAbgebrochen Then Exit Sub
                MyBase.AddDocument(DatenProvider, Ausgabebezeichnung, objSchachteinstellungFürDruck, objEingrenzung, Nothing)
            Else
                'Hier müssen wir auch sicherstellen, dass die richtige Verarbeitung stattfindet, wenn die 
                'Ausgabe nicht durch die Druckengine erfolgt.
                If Not blnStapelVerarbeitungAbbrechen Then
                    ' When no preview is open, a new run starts with fresh collections, so
                    ' documents from an earlier preview do not mix in.
                    If Not PreviewIstGeöffnet() Then
                        objColVorgänge = New Collection
                        objColVorgängeGedruck = New Collection
                    End If
                    objColVorgänge.Add(DatenProvider)
                    MyBase.AddDocument(DatenProvider, Ausgabebezeichnung, ParentPreviewNode)
                End If
            End If
        End If
    End Sub
#End Region
    'Konstruktor
    Public Sub New(ByVal AusgabeModus As BelletraDruckAusgabeModus, ByVal DatenPfad As String, ByVal LokalerPfad As String)
        Me.New(AusgabeModus, DatenPfad, LokalerPfad, False)
    End Sub
    Public Sub New(ByVal AusgabeModus As BelletraDruckAusgabeModus, ByVal DatenPfad As String, ByVal LokalerPfad As String, ByVal InWPFAppIntegrieren As Boolean)
        ' Chains with an empty ProgID, then stores the integration flag after the base has been
        ' built.
        Me.New("", AusgabeModus, DatenPfad, LokalerPfad)
        blnInWPFAppIntegrieren = InWPFAppIntegrieren
    End Sub
    Public Sub New(ByVal ProgID As String, ByVal AusgabeModus As BelletraDruckAusgabeModus, ByVal DatenPfad As String, ByVal LokalerPfad As String)
        Me.New(ProgID, AusgabeModus, DatenPfad, LokalerPfad, False)
    End Sub
    Public Sub New(ByVal ProgID As String, ByVal AusgabeModus As BelletraDruckAusgabeModus, ByVal DatenPfad As String, ByVal LokalerPfad As String, ByVal InWpfIntegrieren As Boolean)
        MyBase.New(AusgabeModus, InWpfIntegrieren)
        ' A new instance starts with no last-document mark and no pending batch abort.
        blnLetztesDokumentEingefügt = False
        blnStapelVerarbeitungAbbrechen = False
    End Sub
    Public Sub EndDruckengine()
        If Not IsNothing(objPreview) Then
            ' Errors from closing are ignored so that the preview is still disposed and released.
            Try
                objPreview.Close()
            Catch ex As Exception
            End Try
            objPreview.Dispose()
            objPreview = Nothing
        End If
        ' Providers are detached from this instance and from their current receiver before the
        ' collection itself is dropped.
        For Each objDoc As clsBaseLLDatenProvider In objColVorgänge
            objDoc.DruckMaster = Nothing
            objDoc.AktDatenEmpfänger = Nothing
        Next
        objColVorgänge = Nothing
        objSchachteinstellungFürDruck = Nothing
        objEingrenzung = Nothing
        objInfoForm = Nothing
    End Sub
    Public Property LetztesDokumentEingefügt As Boolean
        Get
            Return blnLetztesDokumentEingefügt
        End Get
        Set(Value As Boolean)
            blnLetztesDokumentEingefügt = Value
        End Set
    End Property
    Public Sub StartDruckschleife()
        blnLetztesDokumentEingefügt = False
    End Sub
    Public Sub EndeDruckschleife()
        ' In the lowest mode the loop end is ignored: no last-document mark and no archive
        ' message.
        If intAusgabeModus = BelletraDruckAusgabeModus.MinAusgabeModus Then
            Exit Sub
        End If
        blnLetztesDokumentEingefügt = True
        ArchiviertMeldungAusgeben()
    End Sub
    Private Sub clsDruckAllgemein_EndeAusdruckeErstellt() Handles MyBase.EndeAusdruckeErstellt
        ArchiviertMeldungAusgeben()
        RaiseEvent VorgängeGedruckt(objColVorgängeGedruck)
    End Sub
    Private Sub clsDruckAllgemein_StartAusdrucke(ByVal Jobs As Collection) Handles MyBase.StartAusdrucke
        ' Runs before the base starts the print jobs, so the printed-process collection is
        ' prepared for the new run.
        InitGedruckteVorgänge()
    End Sub
    Private Sub ArchiviertMeldungAusgeben()
        'Ausgabe der archivierten Dokumente, falls Dokumente zumArchivieren angeliefert worden sind.
        If objColVorgänge Is Nothing Then
            Exit Sub
        End If
        If objColVorgänge.Count > 0 Then
            Dim ArchiviertePDFList As String = ""
            Dim MsgIcon As MsgBoxStyle = MsgBoxStyle.Information
            Dim intDocsArchiviert As Integer = 0
            If intDocsArchiviert > 0 Then
                Dim message As String = String.Format("{0} Dokument(e) wurden archiviert." & vbCrLf & "{1}", intDocsArchiviert, ArchiviertePDFList)
                MsgBox(message, MsgIcon, "Quatero Docbox - Information")
            End If
        End If
    End Sub
    Public Sub Reset()
        ' Clears the stored choice, so the next document in print mode goes through printer
        ' selection again.
        blnDruckAbgebrochen = False
        objSchachteinstellungFürDruck = Nothing
        objEingrenzung = Nothing
    End Sub
    ''' <summary>
    ''' Tray and restriction chosen for the current batch; both empty means selection is still
    ''' needed.
    ''' </summary>
    Private objSchachteinstellungFürDruck As clsBaseDruckerschacht
    Private objEingrenzung As clsDruckEingrenzungen
    Private blnDruckAbgebrochen As Boolean
    Private blnLetztesDokumentEingefügt As Boolean
    Private blnStapelVerarbeitungAbbrechen As Boolean
    Private blnInWPFAppIntegrieren As Boolean
End Class
