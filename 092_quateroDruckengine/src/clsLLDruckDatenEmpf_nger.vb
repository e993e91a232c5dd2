' Renders print data through a List & Label (ListLabel25) engine into preview files, direct PDF
' exports and printer jobs, and runs archiving and PDF follow-up after each finished output.
' AddDocument is the entry point. For each data provider it builds a fresh
' clsLLDruckDatenEmpfänger, loads template and tray settings into it and forwards the child's
' events to this instance. It then exports a PDF (optionally into a mail), hands the child to the
' shared preview form, or sends it to the printer. ErstelleVorschauDatei runs the header/detail
' loop, during which the provider calls back into SetField, SetVariable and the line helpers, and
' VorgangAnDruckerSenden prints pages out of stored preview files per copy, printer and tray. Each
' engine use is bracketed by StartLL and EndLL, which reference-count one ListLabel object;
' opening it resets the output mode and the print tray settings, so callers save and restore
' SchachteinstellungenFürAusdruck around rendering.
Option Compare Text
Imports combit
Imports combit.ListLabel25
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Drawing
Imports System.Windows.Forms

Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Docbox
Imports Quatero.Elo
Imports quatero.Druckengine.Interfaces
Imports quatero.DebugOutput
Imports quatero.Basis.Forms

Imports Quatero.Basis.IxmeTo

Partial Public Class clsLLDruckDatenEmpfänger
  Inherits clsDruckDatenEmpfänger

  ''' <summary>
  ''' Collection that InitGedruckteVorgänge replaces with a new empty instance, discarding whatever
  ''' was collected in it before.
  ''' </summary>
  Friend objColVorgängeGedruck As New Collection
  Friend objColVorgänge As New Collection

  ''' <summary>
  ''' Backing field of InfoForm. ErstelleVorschauDatei and ErstellePDF hide this window while
  ''' rendering and show it again afterwards; if touching its Visible property throws, the reference
  ''' is dropped to Nothing instead of failing the output.
  ''' </summary>
  Friend objInfoForm As frmInfoFenster

  Public Enum evrovanDruckAusgabeMeldungen
    ErfolgreichGedruckt = 1
    FehlerAufgetreten = 2
  End Enum


  ''' <summary>
  ''' MinAusgabeModus and MaxAusgabeModus share their values with Vorschau (1) and ExcelExport (8),
  ''' so AddDocument's test against MinAusgabeModus is the preview case and its test against
  ''' MaxAusgabeModus is the Excel case. Entwurfsansicht (9) and the modes from CFGExport upwards
  ''' lie above MaxAusgabeModus. The integer value is what templates see in the AusgabeModus
  ''' variable.
  ''' </summary>
  Public Enum evrovanDruckAusgabeModus
    MinAusgabeModus = 1
    MaxAusgabeModus = 8
    Vorschau = 1
    Drucken = 2
    InDruckstapel = 3
    PDFExport = 4
    ELOArchivierung = 5
    ListUndLabelVorschau = 6
    PDFExportUndMail = 7
    Entwurfsansicht = 9
    ExcelExport = 8
    CFGExport = 10
    XRechnung = 11
    PDFMitXRechnung = 12
    XRechnungMitPDF = 13
  End Enum


  ''' <summary>
  ''' Reads the Docbox_Aktiv registry value on every call, with 0 as the default when it is missing;
  ''' any non-zero value switches Docbox archiving on. CheckELOArchivierung, StartEloArchivierung
  ''' and VorschauDateiÜberDocBox_PDFArchivieren all consult it, so a registry change takes effect
  ''' on the next output.
  ''' </summary>
  Public Shared Function DocboxArchivierung() As Boolean
    Return RegistryInt.GetSetting(RegistrySection.quatero, "Docbox_Aktiv", 0) <> 0
  End Function

  ''' <summary>
  ''' Same pattern for the blnArchivierung registry value: absent or 0 means ELO archiving is off.
  ''' StartEloArchivierung only takes the ELO route when this and ELOArchivierungVerfügbar both
  ''' hold; otherwise it continues with the Docbox route.
  ''' </summary>
  Public Shared Function ELOArchivierung() As Boolean
    Dim intVorgabe As Integer
    intVorgabe = RegistryInt.GetSetting(RegistrySection.quatero, "blnArchivierung", 0)
    Return intVorgabe <> 0
  End Function

  Public Sub InitGedruckteVorgänge()
    objColVorgängeGedruck = New Collection
  End Sub

  Public Property InfoForm() As frmInfoFenster
    Get
      Return objInfoForm
    End Get
    Set(ByVal value As frmInfoFenster)
      objInfoForm = value
    End Set
  End Property

  ''' <summary>
  ''' VorschauErstellt is raised by ErstelleVorschauDatei after a preview render,
  ''' VorschaufensterGeschlossen by VorschauFensterClose when the shared preview window closes.
  ''' </summary>
  Public Event VorschauErstellt(DatenProvider As clsBaseLLDatenProvider)
  Public Event VorschaufensterGeschlossen()

  Public Event EndeVorschauErstellt()

  ''' <summary>
  ''' PDF notifications: ZUGFeRD_Datei_Erstellt and PDFDateiErstellt come from ErstellePDF,
  ''' PDFInEvrovanDokumenteArchivieren from VorschauDateiInEvrovanDokumenteArchivieren, whose
  ''' subscribers store the named file. AddDocument re-raises each child's events on the parent, so
  ''' one subscription on the parent covers every document.
  ''' </summary>
  Public Event ZUGFeRD_Datei_Erstellt(Dateiname As String, DatenProvider As clsBaseLLDatenProvider)
  Public Event PDFDateiErstellt(Dateiname As String, DatenProvider As clsBaseLLDatenProvider)
  Public Event PDFInEvrovanDokumenteArchivieren(PDFDateiname As String, DatenProvider As clsBaseLLDatenProvider)
  ''' <summary>
  ''' Only raised through RaiseEvent_EndePDFDateienErstellt, so the caller decides when a batch of
  ''' PDF outputs counts as finished.
  ''' </summary>
  Public Event EndePDFDateienErstellt()

  Public Sub RaiseEvent_EndePDFDateienErstellt()
    RaiseEvent EndePDFDateienErstellt()
  End Sub

  ''' <summary>
  ''' Raised at the end of every VorgangAnDruckerSenden call and, when
  ''' ProgVars.PDFWieAusdruckBehandeln is set, after ErstellePDF unless that call passes False for
  ''' AusdruckErstelltEvent.
  ''' </summary>
  Public Event AusdruckErstellt(DatenProvider As clsBaseLLDatenProvider)

  Public Delegate Sub AusdruckWarLetzterInSchleifeEventHandler(Datenprovider As clsBaseLLDatenProvider)
  Public Event AusdruckWarLetzterInSchleife As AusdruckWarLetzterInSchleifeEventHandler

  ''' <summary>
  ''' StartAusdrucke and EndeAusdruckeErstellt are raised only through their public RaiseEvent_
  ''' helpers; AddDocument wires each child's EndeAusdruckeErstellt to the parent's helper, so the
  ''' parent re-raises it with the same job collection.
  ''' </summary>
  Public Event StartAusdrucke(JobCol As Collection)
  Public Sub RaiseEvent_StartAusdrucke(JobCol As Collection)
    RaiseEvent StartAusdrucke(JobCol)
  End Sub
  Public Event EndeAusdruckeErstellt(JobCol As Collection)
  Public Sub RaiseEvent_EndeAusdruckeErstellt(JobCol As Collection)
    RaiseEvent EndeAusdruckeErstellt(JobCol)
  End Sub

  Public Sub RaiseEvent_VorschauErstellt(DP As clsBaseLLDatenProvider)
  End Sub

  Public Sub RaiseEvent_VorschaufensterGeschlossen()
    RaiseEvent VorschaufensterGeschlossen()
  End Sub

  ''' <summary>
  ''' Handed to frmLLPreview when LoadPreviewForm creates the window, so assigning
  ''' CallBackVorschauGeschlossen afterwards does not reach an already open preview.
  ''' </summary>
  Public Delegate Sub VorschauClosedEventHandler()

  Public CallBackVorschauGeschlossen As VorschauClosedEventHandler
  ''' <summary>
  ''' Detail row count taken from the provider at the start of each render; it is the divisor for
  ''' the progress percentage reported through delUpdateTreeNodeProgressbar.
  ''' </summary>
  Private intDetailsRows As Integer
  ''' <summary>
  ''' Running label number, incremented per detail row only for label reports (BerichtArt 1) and
  ''' published to the template as the EtikettNr variable.
  ''' </summary>
  Private intEtikettNr As Integer
  ''' <summary>
  ''' Set to True at the start of ErstelleVorschauDatei; while True, LLAutoDefineNewPage and the
  ''' detail loop compute progress themselves from row counters in addition to the engine's
  ''' NotifyProgress.
  ''' </summary>
  Private blnEigeneFortschrittErmittlung As Boolean = False
  ''' <summary>
  ''' True while the current page has received no row since the last page break. Row writers clear
  ''' it, every -998 retry after LLPrint sets it, and LinieEinfachEinfügen, SeitenumbruchEinfügen
  ''' and the blank-line logic in ErstelleVorschauDatei check it so that nothing is emitted at the
  ''' top of a fresh page.
  ''' </summary>
  Private m_blnLeereSeite As Boolean
  ''' <summary>
  ''' Fallback signature form for ShowUnterschriftForm when the provider has none; AddDocument
  ''' copies the parent's value into each preview child.
  ''' </summary>
  Private objUnterschriftForm As Form
  Property UnterschriftForm() As Form
    Get
      Return objUnterschriftForm
    End Get
    Set(ByVal value As Form)
      objUnterschriftForm = value
    End Set
  End Property

  Property LeereSeite() As Boolean
    Get
      Return m_blnLeereSeite
    End Get
    Set(ByVal value As Boolean)
      m_blnLeereSeite = value
    End Set
  End Property

  ' Die Bezeichnung des Ausgabejobs.
  Public Property AusgabeBezeichnung As String

  ''' <summary>
  ''' objLL only exists between StartLL and the matching EndLL, so this may only be called inside
  ''' such a bracket.
  ''' </summary>
  Public Function LLDataSource() As Object
    Return Me.objLL.DataSource
  End Function

  ''' <summary>
  ''' Shared preview window; AddDocument hands the parent's instance to every preview child so all
  ''' documents end up in one window.
  ''' </summary>
  Friend objPreview As frmLLPreview

  Public Property PreviewForm() As frmLLPreview
    Get
      Return objPreview
    End Get
    Set(ByVal value As frmLLPreview)
      objPreview = value
    End Set
  End Property

  ''' <summary>
  ''' Set by the constructors and SetAusgabeOptionen. StartLL2 resets it to MinAusgabeModus whenever
  ''' it creates a new engine, so the AusgabeModus variable reaching the template reflects the value
  ''' at definition time, not necessarily the mode passed to the constructor.
  ''' </summary>
  Public intAusgabeModus As evrovanDruckAusgabeModus
  ''' <summary>
  ''' Declared WithEvents so the NotifyProgress, AutoDefineNewLine, AutoDefineNewPage and
  ''' VariableHelpText handlers attach to whatever engine StartLL2 assigns; EndLL disposes it and
  ''' sets it to Nothing.
  ''' </summary>
  Public WithEvents objLL As ListLabel25.ListLabel
  ''' <summary>
  ''' Cached references to objLL.Fields and objLL.Variables, refreshed by each StartLL2; every
  ''' SetField and SetVariable writes through them, so they are only usable while the engine is
  ''' open.
  ''' </summary>
  Private objFields As FieldCollection
  Private objVars As VariableCollection
  Private strVorschauDatei As String
  Private strDateiNameVorlage As String
  ''' <summary>
  ''' Backing store for DateinamePreviewDatei; empty until the getter first generates a name.
  ''' </summary>
  Private strDateiNamePreview As String
  ''' <summary>
  ''' Nesting depth of StartLL/EndLL. Only a StartLL that finds the count at 0 or below creates the
  ''' engine, and only the EndLL that brings the count from 1 to 0 disposes it.
  ''' </summary>
  Private intOpenCount As Integer = 0
  ''' <summary>
  ''' 1-based copy number of the current render. The template receives it as Exemplar =
  ''' intAktExemplar - 1, so the first copy is 0 and copy 3 is 2.
  ''' </summary>
  Private intAktExemplar As Integer = 0
  ''' <summary>
  ''' True only while LlDefineLayout runs in OpenDesign, so the AutoDefine callbacks fired from the
  ''' designer ask the provider for the design-time definitions.
  ''' </summary>
  Private blnDesign As Boolean
  ''' <summary>
  ''' Count of AutoDefineNewLine callbacks, reset to -1 before definitions start;
  ''' LLAutoDefineNewPage divides it by intDetailsRows for progress.
  ''' </summary>
  Private intCurLine As Integer
  ''' <summary>
  ''' True for label reports (BerichtArt 1). Then every SetField overload writes a variable named
  ''' Details.&lt;Fieldname&gt; instead of a table field, since label projects are filled through
  ''' variables.
  ''' </summary>
  Private blnAusgabeAlsLabel As Boolean
  Private objDatenProvider As clsBaseLLDatenProvider

  ''' <summary>
  ''' Template and tray settings loaded by SetAusgabeOptionen for the form and template number; they
  ''' supply FormatDatei, DeckblattDatei, BerichtArt, the ZUGFeRD switch and the archiving and PDF
  ''' options.
  ''' </summary>
  Public Property VorlageSchachtInfo As clsBaseDruckerSchacht

  ''' <summary>
  ''' Settings used for the physical printout. SetAusgabeOptionen points this at the same object as
  ''' VorlageSchachtInfo, so until a different object is assigned, changes through either property
  ''' are visible through both; AddDocument may substitute caller-supplied tray settings.
  ''' </summary>
  Public Property SchachteinstellungenFürAusdruck As clsBaseDruckerSchacht

  ''' <summary>
  ''' Page and copy limits plus ordering flags read by VorgangAnDruckerSenden; they must be assigned
  ''' before printing, as that method dereferences them directly.
  ''' </summary>
  Public Property DruckEingrenzungen As clsDruckEingrenzungen
  Public Event AusgabeAbgeschlossen(DokumentID As Integer, NamePreviewDatei As String)

  ''' <summary>
  ''' Invoked once per detail row while the provider's SetToVorschauPage is still -1; the first time
  ''' it returns True, the current engine page is stored there.
  ''' </summary>
  Public delCheckSetToPage As DelegateCheckSetToPage
  Public Delegate Function DelegateCheckSetToPage() As Boolean
  ''' <summary>
  ''' delAufrufVorAusgabe receives the result list after its single entry is added and before the
  ''' print job starts; delAufrufNachAusgabe receives ThreadKey and the result file name after a
  ''' preview render has finished.
  ''' </summary>
  Public Delegate Sub DelegateVorAusgabe(V As clsFormTypVorschauDateien)
  Public delAufrufVorAusgabe As DelegateVorAusgabe
  Public delAufrufNachAusgabe As DelegateAusgabeAbgeschlossen
  Public Delegate Sub DelegateAusgabeAbgeschlossen(ThreadKey As String, VorschauDateiname As String)

  ''' <summary>
  ''' Progress callback. Every caller passes ThreadKey as the first argument, so it identifies the
  ''' receiver rather than a node name, and the second argument is a percentage converted to Short.
  ''' </summary>
  Public Delegate Sub DelegateUpdateTreeNodeProgressbar(NodeName As String, ProzentErledigt As Short)
  Public Property delUpdateTreeNodeProgressbar As DelegateUpdateTreeNodeProgressbar

  Public Property ThreadGestartet As Boolean
  ''' <summary>
  ''' Identifies this receiver towards the preview form; copied into the result list and passed to
  ''' the progress and post-output delegates.
  ''' </summary>
  Public Property ThreadKey As String
  Private objVorschauTreeViewNode As clsVorschauTreeViewNode
  Private objVorschauParentTreeViewNode As clsVorschauTreeViewNode

  ''' <summary>
  ''' Handler for the shared preview window's FormClosed. The debug write is wrapped so a logging
  ''' failure cannot stop the event; after raising VorschaufensterGeschlossen the handler detaches
  ''' itself, so the closed form keeps no link back, and the tree node reference is dropped.
  ''' </summary>
  Public Overridable Sub VorschauFensterClose(ByVal sender As System.Object, ByVal E As System.Windows.Forms.FormClosedEventArgs)
    Try
      ProgVars.AddDebug(TypDebugMeldungsArt.Info, TypeName(Me) & ".VorschauFensterClose")
    Catch ex As Exception
    End Try
    RaiseEvent VorschaufensterGeschlossen()
    RemoveHandler objPreview.FormClosed, AddressOf VorschauFensterClose
    objVorschauTreeViewNode = Nothing

  End Sub

  ''' <summary>
  ''' True only when a preview window exists and is visible; a hidden window counts as closed.
  ''' </summary>
  Public Function PreviewIstGeöffnet() As Boolean
    Return (Not objPreview Is Nothing) AndAlso objPreview.Visible
  End Function

  Public Property InWPFAnwendungIntegrieren As Boolean

  ''' <summary>
  ''' A visible preview is reused; a missing or hidden one is replaced by a new frmLLPreview. WPF
  ''' interop has to be enabled before the form is created when running inside a WPF host. The
  ''' callback is copied and FormClosed hooked before Show, and DoEvents lets the window paint
  ''' before the caller starts a possibly long render.
  ''' </summary>
  Public Sub LoadPreviewForm()


    If (Not IsNothing(objPreview)) AndAlso objPreview.Visible Then Exit Sub

    If Me.InWPFAnwendungIntegrieren Then
      System.Windows.Forms.Integration.WindowsFormsHost.EnableWindowsFormsInterop()
    End If
    ProgVars.AddDebug(TypDebugMeldungsArt.Info, "Preview WinForm erstellen")

    objPreview = New frmLLPreview

    ProgVars.AddDebug(TypDebugMeldungsArt.Info, "Preview WinForm erstellt")

    objPreview.CallBackVorschauGeschlossen = CallBackVorschauGeschlossen
    AddHandler objPreview.FormClosed, AddressOf VorschauFensterClose

    objPreview.Show()
    ProgVars.AddDebug(TypDebugMeldungsArt.Info, "Preview WinForm Show")

    Application.DoEvents()
  End Sub

  ''' <summary>
  ''' Forwarders attached to each child by AddDocument; they re-raise the child's event on this
  ''' instance with the same arguments.
  ''' </summary>
  Private Sub PDFDateiErstellt_Event(Dateiname As String, DatenProvider As clsBaseLLDatenProvider)

    RaiseEvent PDFDateiErstellt(Dateiname, DatenProvider)

  End Sub

  Private Sub PDFInEvrovanDokumenteArchivieren_Event(Dateiname As String, DatenProvider As clsBaseLLDatenProvider)

    RaiseEvent PDFInEvrovanDokumenteArchivieren(Dateiname, DatenProvider)

  End Sub

  Private Sub AusdruckErstellt_Event(Datenprovider As clsBaseLLDatenProvider)
    RaiseEvent AusdruckErstellt(Datenprovider)
  End Sub

  ''' <summary>
  ''' Per document a new child receiver is created so each output has its own engine state, preview
  ''' file name and settings; the parent only contributes the shared preview form and its event
  ''' subscribers. PDF modes export (and optionally mail) at once, the Vorschau mode hands the child
  ''' to the preview form, Drucken prints immediately, and any other mode only prepares the child.
  ''' </summary>
  Public Overridable Sub AddDocument(DatenProvider As clsBaseLLDatenProvider, Ausgabebezeichnung As String, SchachteinstellungFürDruck As clsBaseDruckerSchacht, DruckEingrenzungen As clsDruckEingrenzungen, ParentPreviewNode As clsVorschauTreeViewNode)

    ' The inherited fields keep the form and template number of the last added document on the
    ' parent.
    intFormNummer = DatenProvider.FormNummer
    intVorlageNr = DatenProvider.VorlageNr

    ' MaxAusgabeModus has the value of ExcelExport, so the Excel mode leaves here before any List
    ' & Label work.
    If Me.intAusgabeModus = evrovanDruckAusgabeModus.MaxAusgabeModus Then
      Dim objExcelTabellen As New clsExcelDruckDatenEmpfänger
      Exit Sub
    End If

    Dim X As New clsLLDruckDatenEmpfänger

    With X
      'Call Zusammenstellugn der Druckdatenausgabe:
      '    1. A4 Ausdruck (Kopie eines Ausdrucks)
      '    2. PDF Export
      '    3. Maileingabe
      '    4. PDF in Ablagesystem archivieren


      .AusgabeBezeichnung = Ausgabebezeichnung
      ' Loads template and tray settings for this form and template into the child; afterwards
      ' both of its settings properties refer to the same freshly loaded object.
      .SetAusgabeOptionen(intAusgabeModus, DatenProvider.FormNummer, DatenProvider.VorlageNr)

      ' Calling the getter with True generates a new unique temporary .LL name on the parent,
      ' stores it there and passes the same name to the child.
      .DateinamePreviewDatei = Me.DateinamePreviewDatei(True)

      If Not IsNothing(SchachteinstellungFürDruck) Then
        ' FormNummer 0 marks tray settings that carry no form information, so the four PDF and
        ' mail values of the loaded template are saved first and written into the supplied object
        ' after it has replaced the child's settings. These assignments modify the caller's object
        ' itself.
        If SchachteinstellungFürDruck.FormNummer = 0 Then
          ' Schachteinstellung wurde von ELO_Schacht_Einstell übernommen.
          ' Damit immer FormNummer=0 => Keine Übernahme von Formatdatei etc
          ' Diese Felder ermitteln und im weiteren wieder hinzufügen.
          Dim svH() As String = {.SchachteinstellungenFürAusdruck.PDFArchivdatei,
                                 .SchachteinstellungenFürAusdruck.PDFArchivdateiMailVersand,
                                 .SchachteinstellungenFürAusdruck.PDFMailBetreff,
                                 .SchachteinstellungenFürAusdruck.PDFMailText}
          .SchachteinstellungenFürAusdruck = SchachteinstellungFürDruck
          .SchachteinstellungenFürAusdruck.PDFArchivdatei = svH(0)
          .SchachteinstellungenFürAusdruck.PDFArchivdateiMailVersand = svH(1)
          .SchachteinstellungenFürAusdruck.PDFMailBetreff = svH(2)
          .SchachteinstellungenFürAusdruck.PDFMailText = svH(3)
        Else
          ' Settings with a real form number replace the child's settings completely, including
          ' their PDF and mail values.
          .SchachteinstellungenFürAusdruck = SchachteinstellungFürDruck
        End If

      End If
      ' Only assigned when supplied; the Drucken branch below reads the DruckEingrenzungen
      ' parameter directly.
      If Not IsNothing(DruckEingrenzungen) Then
        .DruckEingrenzungen = DruckEingrenzungen
      End If

      ' The setter also points the provider's AktDatenEmpfänger at the child, so callbacks from
      ' the provider reach the child rather than the parent.
      .DatenProvider = DatenProvider

      ' For a cover-sheet output both the print settings and the template settings switch
      ' FormatDatei to DeckblattDatei. SetAusgabeOptionen leaves VorlageSchachtInfo untouched
      ' while DeckblattDatei equals FormatDatei, which keeps this switch when StartLL2 reloads
      ' options.
      If DatenProvider.UseDeckblattDatei AndAlso Not .SchachteinstellungenFürAusdruck.DeckblattDatei = "" Then
        .SchachteinstellungenFürAusdruck.FormatDatei = .SchachteinstellungenFürAusdruck.DeckblattDatei
        .VorlageSchachtInfo.FormatDatei = .VorlageSchachtInfo.DeckblattDatei
      End If

      ' Child events are routed to the parent's forwarders, so subscribers of this instance hear
      ' about every document's PDF, printout, ZUGFeRD file and archiving request.
      AddHandler .PDFDateiErstellt, AddressOf PDFDateiErstellt_Event


      AddHandler .AusdruckErstellt, AddressOf AusdruckErstellt_Event

      AddHandler .EndeAusdruckeErstellt, AddressOf RaiseEvent_EndeAusdruckeErstellt
      AddHandler .VorschauErstellt, AddressOf RaiseEvent_VorschauErstellt

      AddHandler .PDFInEvrovanDokumenteArchivieren, AddressOf PDFInEvrovanDokumenteArchivieren_Event

      AddHandler .ZUGFeRD_Datei_Erstellt, AddressOf ZUGFeRD_Datei_Erstellt_Event


      ProgVars.AddDebug(TypDebugMeldungsArt.Info, "intAusgabeModus=" & CStr(CInt(intAusgabeModus)))

      ' PDF modes: ErstellePDF runs the provider's BeforePDFErstellung hook, derives the file name
      ' through CreatePDFDateiname, renders, and returns the derived name.
      If intAusgabeModus = evrovanDruckAusgabeModus.PDFExport OrElse intAusgabeModus = evrovanDruckAusgabeModus.PDFExportUndMail Then

        Dim dateinameExportPDF As String

        dateinameExportPDF = .ErstellePDF()

        If intAusgabeModus = evrovanDruckAusgabeModus.PDFExportUndMail Then

          ' EvrovanSendMail from ProgVars.StartEmailClient receives subject, recipients, body and
          ' attachment through EditMail below.
          Dim objMail As EvrovanSendMail = ProgVars.StartEmailClient()

          Dim strMailText As String, strBetreff As String
          Dim objPlatzhalterErsetzen As New clsPlatzhalterErsetzen

          ' Falls back to the template settings when the child has no print settings.
          If X.SchachteinstellungenFürAusdruck Is Nothing Then X.SchachteinstellungenFürAusdruck = X.VorlageSchachtInfo

          ' The replacer is filled with the same variables the template receives, so placeholders
          ' in subject and body resolve to this document's values.
          X.DatenProvider.DruckVariablenDefinieren(objPlatzhalterErsetzen, False)

          'MailText und Betreff aus Eingabeparameter, oder wenn nicht vorhanden aus Formulardefinition ermitteln

          If DatenProvider.eMailBetreffAbweichend <> "" Then
            strBetreff = DatenProvider.eMailBetreffAbweichend
          Else
            strBetreff = .SchachteinstellungenFürAusdruck.PDFMailBetreff
          End If

          ' Subject (chosen just above) and body both prefer the provider's deviating values over
          ' the tray settings; the subject is resolved at the EditMail call, the body here. An
          ' empty configured body becomes a single space.
          If Not DatenProvider.eMailTextAbweichend = "" Then
            strMailText = objPlatzhalterErsetzen.PlatzhalterErsetzen(DatenProvider.eMailTextAbweichend)
          Else
            If .SchachteinstellungenFürAusdruck.PDFMailText = "" Then
              strMailText = " "
            Else
              strMailText = objPlatzhalterErsetzen.PlatzhalterErsetzen(.SchachteinstellungenFürAusdruck.PDFMailText)
            End If
          End If

          ' When the provider produced a separate ZUGFeRD XML file and that file exists, it is
          ' attached instead of the exported PDF. Missing CC or BCC lists are passed as an array
          ' holding one empty string.
          If DatenProvider.ZUGFeRD_XML_MitPDF_Erstellen AndAlso DatenProvider.ZUGFeRD_XML_MitPDF_Dateiname <> "" AndAlso File.Exists(DatenProvider.ZUGFeRD_XML_MitPDF_Dateiname) Then
            objMail.EditMail(objPlatzhalterErsetzen.PlatzhalterErsetzen(strBetreff),
                             .DatenProvider.eMailEmpfänger,
                       If(.DatenProvider.eMailCCEmpfänger Is Nothing, New String() {""}, .DatenProvider.eMailCCEmpfänger),
                       If(.DatenProvider.eMailBCCEmpfänger Is Nothing, New String() {""}, .DatenProvider.eMailBCCEmpfänger),
                      strMailText, {DatenProvider.ZUGFeRD_XML_MitPDF_Dateiname})
          Else

            objMail.EditMail(objPlatzhalterErsetzen.PlatzhalterErsetzen(strBetreff),
                       .DatenProvider.eMailEmpfänger,
                       If(.DatenProvider.eMailCCEmpfänger Is Nothing, New String() {""}, .DatenProvider.eMailCCEmpfänger),
                       If(.DatenProvider.eMailBCCEmpfänger Is Nothing, New String() {""}, .DatenProvider.eMailBCCEmpfänger),
                      strMailText, {dateinameExportPDF})

          End If


        End If

      ElseIf intAusgabeModus = clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.MinAusgabeModus Then

        ' Vorschau mode (MinAusgabeModus has the same value): the shared window is created or
        ' reused, the child gets it together with the parent tree node and the signature form, and
        ' AddVorschauThread hands the child over to the preview form. The provider stays attached
        ' here.
        LoadPreviewForm()

        .objPreview = objPreview
        .VorschauParentTreeViewNode = ParentPreviewNode

        .UnterschriftForm = UnterschriftForm
        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "vor AddVorschauThread")
        objPreview.AddVorschauThread(X)
        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "nach AddVorschauThread")

      ElseIf intAusgabeModus = clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken Then

        ' Drucken mode: the print settings receive the form and template number so
        ' ELOEinstellungenLaden can load the settings stored for this computer name before
        ' printing.
        .SchachteinstellungenFürAusdruck.FormNummer = .intFormNummer
        .SchachteinstellungenFürAusdruck.VorlageNr = .intVorlageNr

        .SchachteinstellungenFürAusdruck.ELOEinstellungenLaden(SqlConnect.GetSqlCon, My.Computer.Name)

        ' Copies are the smaller of the manual copy count and the size of the copy range, starting
        ' at VonExemplar: manual 5 with range 2..3 gives Math.Min(5, 2) = 2 copies, numbered 2 and
        ' 3. The provider is detached from the child afterwards.
        .VorgangAnDruckerSenden(Math.Min(DruckEingrenzungen.AnzahlKopienManuell, (DruckEingrenzungen.BisExemplar - DruckEingrenzungen.VonExemplar + 1)), DruckEingrenzungen.VonExemplar)
        .DatenProvider = Nothing
      End If

    End With
    X = Nothing
  End Sub

  ''' <summary>
  ''' Public forwarder that AddDocument attaches to each child's ZUGFeRD_Datei_Erstellt.
  ''' </summary>
  Public Sub ZUGFeRD_Datei_Erstellt_Event(Dateiname As String, DatenProvider As clsBaseLLDatenProvider)
    RaiseEvent ZUGFeRD_Datei_Erstellt(Dateiname, DatenProvider)
  End Sub

  ''' <summary>
  ''' Convenience overloads: no tray override, no limits, and optionally a parent tree node for the
  ''' preview.
  ''' </summary>
  Public Overridable Sub AddDocument(DatenProvider As clsBaseLLDatenProvider, Ausgabebezeichnung As String)
    Me.AddDocument(DatenProvider, Ausgabebezeichnung, Nothing, Nothing, Nothing)
  End Sub

  Public Overridable Sub AddDocument(DatenProvider As clsBaseLLDatenProvider, Ausgabebezeichnung As String, ParentPreviewNode As clsVorschauTreeViewNode)
    Me.AddDocument(DatenProvider, Ausgabebezeichnung, Nothing, Nothing, ParentPreviewNode)
  End Sub

  ''' <summary>
  ''' Builds a provider from header and detail DataSets and adds it without tray settings or limits.
  ''' </summary>
  Public Overridable Sub AddDocument(FormNummer As Integer, VorlageNr As Integer, KopfDaten As DataSet, DetailDaten As DataSet, Ausgabebezeichnung As String)
    Me.AddDocument(New clsBaseLLDatenProvider(FormNummer, VorlageNr, KopfDaten, DetailDaten, Ausgabebezeichnung), Ausgabebezeichnung)
  End Sub

  ''' <summary>
  ''' Unique temporary preview name in ProgVars.LokalerPfad built from the time of day down to
  ''' milliseconds; at 09:41:07.250 it is evrovanTMP094107250.LL. The name carries no date, so the
  ''' loop keeps generating names until it finds one for which no file exists.
  ''' </summary>
  Public Function CreatePreviewDateiname() As String
    Dim strR As String

    Do
      strR = ProgVars.LokalerPfad & "evrovanTMP" & Format(Now, "hhmmssfff") & ".LL"
    Loop While UtilSystem.FileExist(strR)

    Return strR
  End Function

  ''' <summary>
  ''' Same scheme with a .pdf extension, used for PDFs created only for archiving.
  ''' </summary>
  Public Function CreateTMPPDFDateiname() As String
    Dim strR As String

    Do
      strR = ProgVars.LokalerPfad & "evrovanTMP" & Format(Now, "hhmmssfff") & ".pdf"
    Loop While UtilSystem.FileExist(strR)

    Return strR
  End Function

  ''' <summary>
  ''' Lazily creates and then keeps one preview name per receiver; passing True forces and stores a
  ''' new name, as AddDocument does for each child.
  ''' </summary>
  Public Property DateinamePreviewDatei(Optional ErzeugeNeuenNamen As Boolean = False) As String
    Get
      If strDateiNamePreview = "" OrElse ErzeugeNeuenNamen Then
        strDateiNamePreview = CreatePreviewDateiname()
      End If
      Return strDateiNamePreview
    End Get
    Set(ByVal Wert As String)
      strDateiNamePreview = Wert
    End Set
  End Property

  ''' <summary>
  ''' Sets the mode, passes form number, template number and Druck_Formulartypen to the base class,
  ''' and loads template settings into the supplied object unless the current ones are a cover-sheet
  ''' setup (DeckblattDatei equal to FormatDatei). The print settings are then pointed at the
  ''' template settings, discarding any separate tray settings assigned before, which is why callers
  ''' of StartLL save and restore SchachteinstellungenFürAusdruck.
  ''' </summary>
  Public Sub SetAusgabeOptionen(AusgabeModus As evrovanDruckAusgabeModus, FormularNummer As Integer, VorlageNr As Integer, UseSchachtInfoKlasse As clsBaseDruckerSchacht)

    intAusgabeModus = AusgabeModus

    MyBase.SetAusgabeOptionen(FormularNummer, VorlageNr, "Druck_Formulartypen")
    If VorlageSchachtInfo Is Nothing OrElse VorlageSchachtInfo.DeckblattDatei = "" OrElse VorlageSchachtInfo.DeckblattDatei <> VorlageSchachtInfo.FormatDatei Then
      VorlageSchachtInfo = UseSchachtInfoKlasse
      VorlageSchachtInfo.LoadDruckForm(FormularNummer, VorlageNr)
    End If
    SchachteinstellungenFürAusdruck = VorlageSchachtInfo
  End Sub

  ''' <summary>
  ''' Overload that loads into a new clsBaseDruckerSchacht.
  ''' </summary>
  Public Sub SetAusgabeOptionen(AusgabeModus As evrovanDruckAusgabeModus, FormularNummer As Integer, VorlageNr As Integer)
    Dim objSchachtInfo As New clsBaseDruckerSchacht
    SetAusgabeOptionen(AusgabeModus, FormularNummer, VorlageNr, objSchachtInfo)
  End Sub

  ''' <summary>
  ''' Forwards the engine's own progress percentage to the tree node callback.
  ''' </summary>
  Public Sub UpdateProgress(ByVal sender As Object, ByVal e As ListLabel25.NotifyProgressEventArgs) Handles objLL.NotifyProgress

    If Not IsNothing(delUpdateTreeNodeProgressbar) Then delUpdateTreeNodeProgressbar.Invoke(ThreadKey, CType(e.Percentage, Short))
  End Sub

  ''' <summary>
  ''' Engine callback for each new table line: counts the line and lets the provider define that
  ''' line's fields, in design mode while OpenDesign's designer is open.
  ''' </summary>
  Public Sub LLAutoDefineNewLine(ByVal sender As Object, ByVal e As ListLabel25.AutoDefineNewLineEventArgs) Handles objLL.AutoDefineNewLine
    intCurLine += 1

    Me.DatenProvider.DruckfelderDefinieren(Me, blnDesign)

  End Sub

  ''' <summary>
  ''' Engine callback for each new page: repeats the fax options and the per-page variable
  ''' definitions so every page sees the current copy number, output mode and provider and tray
  ''' variables.
  ''' </summary>
  Public Sub LLAutoDefineNewPage(ByVal sender As Object, ByVal e As ListLabel25.AutoDefineNewPageEventArgs) Handles objLL.AutoDefineNewPage


    ' Fax recipient and sender options are set only when the provider names a fax number; the
    ' number is also copied to the clipboard when ProgVars asks for it.
    If DatenProvider.FaxNrEmpfänger <> "" Then
      objLL.Core.LlSetOptionString(CType(35, ListLabel25.LlOptionString), DatenProvider.FaxNrEmpfänger)
      objLL.Core.LlSetOptionString(CType(34, ListLabel25.LlOptionString), DatenProvider.FaxNameEmpfänger)

      objLL.Core.LlSetOptionString(CType(37, ListLabel25.LlOptionString), ProgVars.FaxAbsendername)
      objLL.Core.LlSetOptionString(CType(38, ListLabel25.LlOptionString), ProgVars.FaxAbsenderFirmenbezeichnung)
      objLL.Core.LlSetOptionString(CType(39, ListLabel25.LlOptionString), ProgVars.FaxAbsenderAbteilung)

      If ProgVars.FaxnummerInZwischenablageÜbertragen Then My.Computer.Clipboard.SetText(DatenProvider.FaxNrEmpfänger)

    End If
    objLL.Variables.Add("AusgabeModus", CInt(intAusgabeModus))


    ' Exemplar is 0-based: intAktExemplar 1 gives 0.
    objLL.Variables.Add("Exemplar", intAktExemplar - 1)
    Me.DatenProvider.DruckVariablenDefinieren(Me, blnDesign)
    Me.VorlageSchachtInfo.DruckvariablenDefinieren(Me, blnDesign)
    If blnEigeneFortschrittErmittlung Then
      If Not IsNothing(delUpdateTreeNodeProgressbar) Then
        Try
          delUpdateTreeNodeProgressbar.Invoke(ThreadKey, CType(Math.Round(100 * intCurLine / intDetailsRows), Short))
        Catch ex As Exception
          If intCurLine Mod intDetailsRows = 0 Then delUpdateTreeNodeProgressbar.Invoke(ThreadKey, CType(Math.Round(100 * intCurLine / intDetailsRows), Short))
        End Try
      End If
    End If
  End Sub

  ''' <summary>
  ''' Clears the cached engine fields; only possible while the engine is open.
  ''' </summary>
  Public Overrides Sub InitFelder()
    objFields.Clear()
  End Sub

  Public Overrides Sub InitVariablen()
    objVars.Clear()
  End Sub

  ''' <summary>
  ''' Starts a preview print job for the template through LlPrintWithBoxStart after defining all
  ''' provider variables and fields in non-design mode; the two line images from FormularPfad are
  ''' defined as drawing fields so templates can reference them. A missing template is reported by
  ''' name. The provider is detached and the engine closed in both cases.
  ''' </summary>
  Public Sub AusgabeÜberLL(DatenProvider As clsBaseLLDatenProvider)


    SetAusgabeOptionen(evrovanDruckAusgabeModus.Entwurfsansicht, DatenProvider.FormNummer, DatenProvider.VorlageNr)


    StartLL()

    If UtilSystem.FileExist(ProgVars.GetDateinameAllgemein(VorlageSchachtInfo.FormatDatei)) Then

      intCurLine = -1

      Me.DatenProvider = DatenProvider

      DatenProvider.LL = objLL


      ' Variable and field definition is opened on the engine core before any definitions are
      ' made.
      objLL.Core.LlDefineVariableStart()
      objLL.Core.LlDefineFieldStart()

      Me.VariablenFürFormGestaltung = False
      Me.DatenProvider.DruckVariablenDefinieren(Me, False)

      Me.DatenProvider.DruckfelderDefinieren(Me, False)

      SetVariable("AusgabeModus", CInt(intAusgabeModus), "[AusgabeModus]", False, False)
      SetVariable("Exemplar", intAktExemplar - 1, "[Exemplar]", True, False)

      objLL.Core.LlDefineFieldExt("LinieEinfach", ProgVars.FormularPfad & "LEinfach.BMP", LlFieldType.Drawing)
      objLL.Core.LlDefineFieldExt("LinieDoppelt", ProgVars.FormularPfad & "LDoppelt.BMP", LlFieldType.Drawing)

      objLL.Core.LlPrintWithBoxStart(CType(VorlageSchachtInfo.BerichtArt, ListLabel25.LlProject), ProgVars.GetDateinameAllgemein(VorlageSchachtInfo.FormatDatei), LlPrintMode.Preview, CType(6, LlBoxType), CType(0, IntPtr), "test")
    Else
      EvrovanMsgBox.Show("Vorlage '" & ProgVars.GetDateinameAllgemein(VorlageSchachtInfo.FormatDatei) & "' nicht gefunden!", EvrovanMsgBoxStyle.ButtonOKOnly)
    End If

    Me.DatenProvider.LL = Nothing

    EndLL()


  End Sub

  ''' <summary>
  ''' Opens the designer without a parent window.
  ''' </summary>
  Public Sub OpenDesign(DatenProvider As clsBaseLLDatenProvider)
    OpenDesign(CType(0, IntPtr), DatenProvider)
  End Sub

  ''' <summary>
  ''' Opens the List &amp; Label designer for the provider's template with all variables and fields
  ''' defined in design mode.
  ''' </summary>
  Public Sub OpenDesign(ParentWindowHandle As IntPtr, DatenProvider As clsBaseLLDatenProvider)

    ' Assigned before SetAusgabeOptionen and StartLL because StartLL2 reads the provider's
    ' UseDeckblattDatei to decide whether the cover sheet or the regular template becomes the
    ' AutoProjectFile.
    Me.DatenProvider = DatenProvider

    SetAusgabeOptionen(evrovanDruckAusgabeModus.Entwurfsansicht, DatenProvider.FormNummer, DatenProvider.VorlageNr)

    ' Switches off the used-fields filter in SetField so the designer is offered every field, not
    ' only those the template already uses.
    Me.KeineFeldPrüfung = True

    StartLL()

    Try
      If UtilSystem.FileExist(objLL.AutoProjectFile) Then

        intCurLine = -1

        Me.DatenProvider = DatenProvider

        DatenProvider.LL = objLL


        objLL.Core.LlDefineVariableStart()
        objLL.Core.LlDefineFieldStart()

        Me.VariablenFürFormGestaltung = True
        Me.DatenProvider.DruckVariablenDefinieren(Me, True)

        Me.DatenProvider.DruckfelderDefinieren(Me, True)

        SetVariable("AusgabeModus", CInt(intAusgabeModus), "[AusgabeModus]", False, False)
        SetVariable("Exemplar", intAktExemplar - 1, "[Exemplar]", True, False)

        objLL.Core.LlDefineFieldExt("LinieEinfach", ProgVars.FormularPfad & "LEinfach.BMP", LlFieldType.Drawing)
        objLL.Core.LlDefineFieldExt("LinieDoppelt", ProgVars.FormularPfad & "LDoppelt.BMP", LlFieldType.Drawing)

        ' blnDesign is True only for the LlDefineLayout call, so callbacks fired while the
        ' designer runs define design-time data.
        blnDesign = True
        objLL.Core.LlDefineLayout(ParentWindowHandle, "quatero", CType(VorlageSchachtInfo.BerichtArt, ListLabel25.LlProject), ProgVars.GetDateinameAllgemein(objLL.AutoProjectFile))
        blnDesign = False
      Else
        EvrovanMsgBox.Show("Vorlage '" & objLL.AutoProjectFile & "' nicht gefunden!", EvrovanMsgBoxStyle.ButtonOKOnly)
      End If

    Catch ex As Exception
    Finally

      ' Runs whether or not the designer or the definitions threw (exceptions are swallowed):
      ' detaches the provider, closes the engine and switches the field filter on.
      Me.DatenProvider.LL = Nothing

      EndLL()

      Me.KeineFeldPrüfung = False
    End Try

  End Sub

  ''' <summary>
  ''' Edits the template file itself: a one-time backup is copied, the project is opened through the
  ''' List &amp; Label DOM on a running engine, image columns are resized, a GiroCode QR line is
  ''' added or a previously generated one rebuilt, and the project is saved. Only the first table
  ''' found in the report containers is changed, because the loops exit as soon as a GiroCode line
  ''' was found or written.
  ''' </summary>
  Public Sub CheckQRCodeZeile(FormNr As Integer, VorlageNr As Integer, LLDateiname As String)
    Dim objProjekt As Dom.ProjectList
    Dim blnQRCodeGefunden As Boolean
    Dim blnBarCodeZeileGefunden As Boolean
    Dim strBackupDateiname As String


    strBackupDateiname = Quatero.Basis.IxmeTo.UtilDienst.GetFileName(LLDateiname)

    If File.Exists(LLDateiname) Then

      Try

        ' The backup name inserts _SichGiroCode before the last four characters: C:\F\Rechnung.lst
        ' becomes C:\F\Rechnung_SichGiroCode.lst. An existing backup is never overwritten, so it
        ' keeps the state before the first modification.
        strBackupDateiname = Quatero.Basis.IxmeTo.UtilDienst.GetPathName(LLDateiname) & Left(strBackupDateiname, strBackupDateiname.Length - 4) & "_SichGiroCode" & Right(strBackupDateiname, 4)

        If Not File.Exists(strBackupDateiname) Then
          FileCopy(LLDateiname, strBackupDateiname)
        End If

        ' Without a provider a design-time provider for the form and template is fetched, so the
        ' engine can be opened with the full definitions.
        If DatenProvider Is Nothing Then
          DatenProvider = GetDatenProviderFürEntwurf(FormNr, VorlageNr)
        End If

        SetAusgabeOptionen(evrovanDruckAusgabeModus.Entwurfsansicht, DatenProvider.FormNummer, DatenProvider.VorlageNr)

        Me.KeineFeldPrüfung = True

        StartLL()

        DatenProvider.LL = objLL


        objLL.Core.LlDefineVariableStart()
        objLL.Core.LlDefineFieldStart()

        Me.VariablenFürFormGestaltung = True
        Me.DatenProvider.DruckVariablenDefinieren(Me, True)

        Me.DatenProvider.DruckfelderDefinieren(Me, True)

        SetVariable("AusgabeModus", CInt(intAusgabeModus), "[AusgabeModus]", False, False)
        SetVariable("Exemplar", intAktExemplar - 1, "[Exemplar]", True, False)

        objLL.Core.LlDefineFieldExt("LinieEinfach", ProgVars.FormularPfad & "LEinfach.BMP", LlFieldType.Drawing)
        objLL.Core.LlDefineFieldExt("LinieDoppelt", ProgVars.FormularPfad & "LDoppelt.BMP", LlFieldType.Drawing)

        objProjekt = New Dom.ProjectList(objLL)

        Try
          objProjekt.Open(LLDateiname, CType(0, Dom.LlDomFileMode))

          For Each objObj As Dom.ObjectBase In objProjekt.Objects
            If TypeOf objObj Is Dom.ObjectReportContainer Then

              For Each objSubItem As Dom.SubItemBase In DirectCast(objObj, Dom.ObjectReportContainer).SubItems
                If TypeOf objSubItem Is Dom.SubItemTable Then

                  ' objLine is declared outside the loops so that, after the search below exits
                  ' early, it still refers to the line found; after a completed loop it refers to
                  ' the last line.
                  Dim objLine As Dom.TableLineData = Nothing
                  Dim objField As Dom.TableField
                  For Each objLine In DirectCast(objSubItem, Dom.SubItemTable).Lines.Data
                    For Each objField In objLine.Fields
                      If TypeOf objField Is Dom.TableFieldDrawing Then
                        With DirectCast(objField, Dom.TableFieldDrawing)
                          ' Drawing fields showing Bilddatei get size formulas unless their
                          ' current ones already use DrawingWidthSCM/DrawingHeightSCM, so repeated
                          ' runs do not stack changes. The formulas divide by 1000 and cap the
                          ' longer side at 90: a 120000 x 60000 image gets width 90 and height
                          ' formula 0; a 50000 x 180000 image gets width 90000/180000*50000/1000 =
                          ' 25 and height 90.
                          If .Contents = "Bilddatei" Then
                            If InStr(objField.Width, "DrawingWidthSCM") = 0 Then objField.Width = "if(DrawingWidthSCM (Bilddatei)>DrawingHeightSCM (Bilddatei),if(DrawingWidthSCM (Bilddatei)>90000,90,DrawingWidthSCM (Bilddatei)/1000),if(DrawingHeightSCM(Bilddatei)/1000>90,90000/DrawingHeightSCM(Bilddatei)*DrawingWidthSCM(Bilddatei)/1000,DrawingWidthSCM(Bilddatei)/1000))"

                            If InStr(.Height, "DrawingHeightSCM") = 0 Then .Height = "if(DrawingHeightSCM (Bilddatei)>=DrawingWidthSCM (Bilddatei),if(DrawingHeightSCM (Bilddatei)>90000,90,DrawingHeightSCM (Bilddatei)/1000),0)"

                          End If
                        End With
                      End If

                    Next
                  Next

                  ' A line named exactly GiroCode is left untouched; a line whose name starts with
                  ' the generated prefix is reused. InStr = 1 is a prefix test, and under Option
                  ' Compare Text both checks ignore case.
                  blnBarCodeZeileGefunden = False
                  For Each objLine In DirectCast(objSubItem, Dom.SubItemTable).Lines.Data

                    If objLine.Name = "GiroCode" Then
                      blnBarCodeZeileGefunden = True
                      Exit For
                    End If
                    If InStr(objLine.Name, "GiroCode-quatero Codeerstellung: ") = 1 Then
                      blnQRCodeGefunden = True
                      Exit For
                    End If
                  Next

                  ' A generated line has its fields cleared and the flag reset so the block below
                  ' rebuilds it in place; otherwise a new line is created on the table's data
                  ' lines.
                  If Not blnBarCodeZeileGefunden Then

                    If blnQRCodeGefunden Then
                      ' vorherige QRCode definition löschen
                      objLine.Fields.Clear()
                      blnQRCodeGefunden = False
                    Else
                      ' Neu objLine hinzufügen
                      objLine = New Dom.TableLineData(DirectCast(objSubItem, Dom.SubItemTable).Lines.Data)
                    End If

                    If Not blnQRCodeGefunden Then

                      Dim objNeuBarCode As Dom.TableFieldBarcode = New Dom.TableFieldBarcode(objLine.Fields)
                      ' The generated name embeds the current date and time after the prefix,
                      ' which the prefix test recognises on the next run; the line only prints for
                      ' rows whose Zeilentyp is GiroCode.
                      objLine.Name = "GiroCode-quatero Codeerstellung: " & Date.Now.ToString()
                      objLine.Condition = "Zeilentyp=" & Chr(34) & "GiroCode" & Chr(34)
                      ' QR payload as a List & Label formula: fixed header lines, BIC, account
                      ' holder, IBAN passed through ChrSubst$ with a blank, currency plus
                      ' formatted amount, two empty lines, and the three purpose texts joined and
                      ' cut to 140 characters, each part separated by chr$(10).
                      objNeuBarCode.Contents = "BARCODE(" & Chr(34) & "BCD" & Chr(34) & " + CHR$(10) + " & Chr(34) & "001" & Chr(34) & " + chr$(10) + " &
                                  "" & Chr(34) & "2" & Chr(34) & " + chr$(10) + " &
                                  Chr(34) & "SCT" & Chr(34) & " + chr$(10) + " &
                                  "Bankverbindung.BIC + chr$(10) + " &
                                  "WinToBank(Bankverbindung.Kontoinhaber) + chr$(10) + " &
                                  "ChrSubst$(Bankverbindung.IBAN, " & Chr(34) & " " & Chr(34) & ") + chr$(10) + " &
                                  "Bankverbindung.WKZ + GiroCode.BetragFormatiert + chr$(10) + " &
                                  "chr$(10) + chr$(10) + " &
                                  "Left$(WinToBank(GiroCode.Verwendung1 + " & Chr(34) & " " & Chr(34) & " + GiroCode.Verwendung2 + " & Chr(34) & " " & Chr(34) & " + GiroCode.Verwendung3),140) + chr$(10), " & Chr(34) & "QRCode" & Chr(34) & ")"

                      ' Square 25000 x 25000 code without text, frame lines or filling.
                      objNeuBarCode.Width = 25000
                      objNeuBarCode.Height = 25000
                      objNeuBarCode.WithText = False


                      objNeuBarCode.Frame.Default = "False"

                      objNeuBarCode.Frame.Top.Line.Visible = "False"
                      objNeuBarCode.Frame.Left.Line.Visible = "False"
                      objNeuBarCode.Frame.Right.Line.Visible = "False"
                      objNeuBarCode.Frame.Bottom.Line.Visible = "False"

                      objNeuBarCode.Filling.Style = "0"

                      ' Empfänger Texte
                      Dim objNeuText As Dom.TableFieldText = New Dom.TableFieldText(objLine.Fields)

                      ' An empty 5000-wide text cell sits between the code and the readable block.
                      objNeuText.Contents = ""
                      objNeuText.Width = 5000

                      objNeuText.OptimizeSpaces = "False"

                      objNeuText.Frame.Default = "False"

                      objNeuText.Frame.Top.Line.Visible = "False"
                      objNeuText.Frame.Left.Line.Visible = "False"
                      objNeuText.Frame.Right.Line.Visible = "False"
                      objNeuText.Frame.Bottom.Line.Visible = "False"

                      objNeuText.Filling.Style = "0"


                      ' Readable copy of the transfer data in monospaced 9 pt Courier New, with
                      ' the same 140-character purpose limit as the code.
                      objNeuText = New Dom.TableFieldText(objLine.Fields)
                      objNeuText.Contents = """   Empfänger: "" + Bankverbindung.Kontoinhaber + chr$(10) + " &
                                          """        IBAN: "" + Bankverbindung.IBAN + chr$(10) + " &
                                          """         BIC: "" + Bankverbindung.BIC + Chr$(10) + """ &
                                          "      Betrag: "" + FSTR$(Beträge.Gesamt.Brutto, ""?&.##"") + "" "" + Bankverbindung.WKZ + chr$(10) + " &
                                          """  Verwendung: "" + Left$(GiroCode.Verwendung1 + "" "" + GiroCode.Verwendung2 + "" "" + GiroCode.Verwendung3,140)"

                      objNeuText.Width = 100000
                      objNeuText.OptimizeSpaces = False

                      objNeuText.Font.Default = False
                      objNeuText.Font.FaceName = Chr(34) & "Courier New" & Chr(34)
                      objNeuText.Font.Size = 9

                      objNeuText.Frame.Default = "False"

                      objNeuText.Frame.Top.Line.Visible = "False"
                      objNeuText.Frame.Left.Line.Visible = "False"
                      objNeuText.Frame.Right.Line.Visible = "False"
                      objNeuText.Frame.Bottom.Line.Visible = "False"

                      objNeuText.Filling.Style = "0"

                      ' Marks the table as handled; Exit For leaves the sub-item loop, and the
                      ' check after it leaves the object loop, so no further table is touched.
                      blnQRCodeGefunden = True
                      Exit For
                    End If

                  End If

                End If

                If blnQRCodeGefunden OrElse blnBarCodeZeileGefunden Then Exit For
              Next
              If blnQRCodeGefunden OrElse blnBarCodeZeileGefunden Then Exit For
            End If

          Next

          ' Writes the changes back into LLDateiname; errors while editing are shown with the file
          ' name, and the project is closed in every case.
          objProjekt.Save()

        Catch ex As Exception
          MsgBox("Fehler beim Erzeugen der GiroCode-Zeile in " & LLDateiname & vbCrLf & ex.Message)
        Finally


          objProjekt.Close()

        End Try

        ' Detach and close only run when no exception escaped the block above; otherwise the outer
        ' handler logs the message.
        DatenProvider.LL = Nothing

        EndLL()

      Catch ex As Exception
        evrovanDruckengine.LogEintrag("Fehler: " & ex.Message, False)

      End Try

    Else
      evrovanDruckengine.LogEintrag("FileExists liefert False", False)
    End If

  End Sub

  ''' <summary>
  ''' Remaining space per table as reported by the engine; -1 when the call throws, for example when
  ''' no engine is open.
  ''' </summary>
  Public Function TableSpace() As Integer
    Try
      Return objLL.Core.LlPrintGetRemainingSpacePerTable("", 1)
    Catch ex As Exception
      Return -1
    End Try
  End Function

  ''' <summary>
  ''' Writes the current field row. While the chart flag is set, -998 results are answered by
  ''' LlPrint and a retry until the row is placed, a chart row is declared and 0 is returned; a
  ''' failing chart declaration clears the flag for the rest of the render. Without charts the raw
  ''' result goes back and the caller runs its own -998 handling.
  ''' </summary>
  Public Function LLPrintFields() As Integer
    Dim intGeprüft As Integer

    intGeprüft = objLL.Core.LlPrintFields
    If blnEnthältChart Then
      Do While intGeprüft = -998
        objLL.Core.LlPrint()
        intGeprüft = objLL.Core.LlPrintFields()
      Loop
      Try
        objLL.Core.LlPrintDeclareChartRow(CType(2, LlDeclareChartRow))
      Catch ex As Exception
        blnEnthältChart = False
      End Try
      Return 0 'Eingabezeilen wurden ausgegeben und liefern keinen Rückgabewert
    Else
      Return intGeprüft
    End If
  End Function

  ''' <summary>
  ''' Reset to True at the start of every ErstelleVorschauDatei, so each render first assumes a
  ''' chart and drops the assumption on the first failing LlPrintDeclareChartRow.
  ''' </summary>
  Private blnEnthältChart As Boolean = True
  ''' <summary>
  ''' Names of objects currently disabled through LlPrintEnableObject, keyed as K&lt;name&gt;;
  ''' LLPrint enables them only for the duration of its LlPrint call.
  ''' </summary>
  Private objColObjectsDisabled As Collection
  ''' <summary>
  ''' Set by SeitenumbruchEinfügen; the detail loop in ErstelleVorschauDatei then skips its next row
  ''' output once and clears the flag.
  ''' </summary>
  Private blnSeitenumbruchEingefügt As Boolean = False

  Public Sub LLPrint()
    ' Für die Leerzeilenerzeugung führt der Programmlauf immer bis Druckzeileabschließen + LLPrint
    ' Druckzeilenabschließen ruft LLPrintFields auf.
    ' In LLPrintFields muss aber uU. vor dem Ausruf von objLL.core.llprint noch das Listenende aufgerufen werden
    ' Die Listenenderufbedingungen stehen in der LLPrint-Methode.
    ' Damit es hier nicht zu Vermischungen kommt, ist die LLPrint-Methode gleich LLCore-Methodenausruf +LL-Felder
    ' aktualisieren.
    ' In LLPrintFields besser LL-Core Methoden aufrufen

    If Not objColObjectsDisabled Is Nothing Then
      ' Disabled objects take part in this one LlPrint call and are disabled again right after it.
      For Each objEnabled As String In objColObjectsDisabled
        objLL.Core.LlPrintEnableObject(objEnabled, True)
      Next
    End If
    objLL.Core.LlPrint()
    If Not objColObjectsDisabled Is Nothing Then
      For Each objEnabled As String In objColObjectsDisabled
        objLL.Core.LlPrintEnableObject(objEnabled, False)
      Next
    End If
  End Sub

  ''' <summary>
  ''' Keeps objColObjectsDisabled in step with the engine: a duplicate add or the removal of an
  ''' unknown name raises inside the Collection and is ignored, and the state is passed to the
  ''' engine either way.
  ''' </summary>
  Public Sub LlPrintEnableObject(objectName As String, Enabled As Boolean)
    If Not Enabled Then
      If objColObjectsDisabled Is Nothing Then
        objColObjectsDisabled = New Collection
      End If
      Try
        objColObjectsDisabled.Add(objectName, "K" & objectName)
      Catch ex As Exception
      End Try
    Else
      If Not objColObjectsDisabled Is Nothing Then
        Try
          objColObjectsDisabled.Remove("K" & objectName)
        Catch ex As Exception
        End Try
      End If
    End If
    objLL.Core.LlPrintEnableObject(objectName, Enabled)
  End Sub

  ''' <summary>
  ''' Marks the page as empty before LLPrint, so the following row writers treat the next row as the
  ''' first on a page.
  ''' </summary>
  Public Overrides Sub NewPage()
    m_blnLeereSeite = True
    LLPrint()
  End Sub

  ''' <summary>
  ''' Writes the current row with the core LlPrintFields (not LLPrintFields, so no chart handling);
  ''' each -998 result calls LLPrint and retries the same row, and after any page break the
  ''' empty-page flag ends True. Finally the provider blanks all fields so no values leak into the
  ''' next row.
  ''' </summary>
  Public Overrides Sub DruckZeileAbschließen()
    m_blnLeereSeite = False
    Do While objLL.Core.LlPrintFields = -998
      LLPrint()
      m_blnLeereSeite = True
    Loop

    DatenProvider.DruckfelderLeerSetzen(Me)

  End Sub

  ''' <summary>
  ''' Skipped at the top of a page. Zeilentyp is SummenStrich for exactly this one row and cleared
  ''' again so later rows do not inherit it.
  ''' </summary>
  Public Sub LinieEinfachEinfügen()
    DatenProvider.DruckfelderLeerSetzen(Me)

    If Not m_blnLeereSeite Then
      objLL.Core.LlDefineFieldExt("Zeilentyp", "SummenStrich", LlFieldType.Text)
      DruckZeileAbschließen()
      objLL.Core.LlDefineFieldExt("Zeilentyp", "", LlFieldType.Text)
    End If
  End Sub

  ''' <summary>
  ''' Unlike the single line, this one is also written at the top of a page.
  ''' </summary>
  Public Sub LinieDoppeltEinfügen()
    DatenProvider.DruckfelderLeerSetzen(Me)
    objLL.Core.LlDefineFieldExt("Zeilentyp", "DoppelStrich", LlFieldType.Text)
    DruckZeileAbschließen()
    objLL.Core.LlDefineFieldExt("Zeilentyp", "", LlFieldType.Text)
  End Sub

  ''' <summary>
  ''' On a page with content a row with Zeilentyp of one blank is written and LLPrint moves on to a
  ''' new page; on an empty page only the flags change. blnSeitenumbruchEingefügt makes the detail
  ''' loop skip its next row output once.
  ''' </summary>
  Public Sub SeitenumbruchEinfügen()
    DatenProvider.DruckfelderLeerSetzen(Me)

    If Not m_blnLeereSeite Then

      objLL.Core.LlDefineFieldExt("Zeilentyp", " ", LlFieldType.Text)
      LLPrintFields()
      LLPrint()
    End If
    m_blnLeereSeite = True
    blnSeitenumbruchEingefügt = True
  End Sub

  ''' <summary>
  ''' Zeilentyp is Leerzeile before the loop and cleared at the end of each pass. On the first -998
  ''' result the page is advanced, flagged empty, and Exit For abandons the remaining count, so
  ''' blank lines are not carried onto the new page.
  ''' </summary>
  Public Sub LeerzeileEinfügen(Optional AnzahlLeerzeilen As Integer = 1)
    Dim intLoop As Integer
    m_blnLeereSeite = False

    objLL.Core.LlDefineFieldExt("Zeilentyp", "Leerzeile", LlFieldType.Text)

    For intLoop = 1 To AnzahlLeerzeilen
      Do While LLPrintFields() = -998
        LLPrint()
        m_blnLeereSeite = True
        objLL.Core.LlDefineFieldExt("Zeilentyp", "", LlFieldType.Text)
        Exit For
      Loop

      objLL.Core.LlDefineFieldExt("Zeilentyp", "", LlFieldType.Text)
    Next

  End Sub

  ''' <summary>
  ''' Renders copy 1 into the receiver's preview file for on-screen display.
  ''' </summary>
  Public Function ErstelleVorschauDateiFürPreview() As clsFormTypVorschauDateien
    Return ErstelleVorschauDatei(1, DateinamePreviewDatei, True, False, False)
  End Function

  ''' <summary>
  ''' Overload without the List &amp; Label output dialog.
  ''' </summary>
  Public Function ErstelleVorschauDatei(AktExemplar As Integer, Dateiname As String, FürVorschau As Boolean, FürPDF As Boolean, FürTatsächlichenAusdruck As Boolean) As clsFormTypVorschauDateien
    Return ErstelleVorschauDatei(AktExemplar, Dateiname, FürVorschau, FürPDF, FürTatsächlichenAusdruck, False)
  End Function

  ''' <summary>
  ''' Feeds the form element values that the engine exported as XML back into the provider. Each
  ''' Item element's first attribute is the name and its text content the value, passed to
  ''' SetLLLetzterFormularWert. A missing file is only logged, and a parse error ends reading while
  ''' keeping the values passed so far.
  ''' </summary>
  Private Sub LLXMLDateiAlsVariablenAnDatenprovider(DatenPro As clsBaseLLDatenProvider)

    ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, ">>LLXMLDateiAlsVariablenAnDatenprovider")

    Dim strDateiname As String
    Dim readIsItemElement As Boolean
    If DatenPro.LLFormularElementeWertedatei <> "" AndAlso UtilSystem.FileExist(DatenPro.LLFormularElementeWertedatei) Then
      strDateiname = DatenPro.LLFormularElementeWertedatei

      'Use XMLTextReader to read the XML file above.
      Using xmlr As XmlTextReader = New XmlTextReader(strDateiname)
        ' External resources referenced by the XML are not resolved.
        xmlr.XmlResolver = Nothing
        Dim strItemName As String = ""
        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "Datei existiert")
        Try
          'When the Read method is called, the parser reads the next node
          While (xmlr.Read())
            'A switch statement to work with different node types
            Select Case xmlr.NodeType
              Case XmlNodeType.Element
                If xmlr.Name = "Item" Then
                  readIsItemElement = True

                  If xmlr.HasAttributes Then
                    Call xmlr.ReadAttributeValue()

                    strItemName = xmlr.Item(0)

                  End If
                End If
              Case XmlNodeType.Text
                If readIsItemElement Then
                  ' Text nodes outside an Item element are ignored.
                  If strItemName <> "" Then DatenPro.SetLLLetzterFormularWert(strItemName, xmlr.Value)
                End If
              Case XmlNodeType.EndElement
                If xmlr.Name = "Item" Then
                  readIsItemElement = False
                End If
            End Select
          End While

        Catch ex As Exception
          ProgVars.AddDebug(TypDebugMeldungsArt.ErrorMsg, "Fehler bei Parameterlesen aus XML Datei " & ex.Message)
        End Try

        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "LLXMLDateiAlsVariablenAnDatenprovider>>")

      End Using
    Else
      If DatenPro.LLFormularElementeWertedatei <> "" Then
        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "Datei existiert nicht")
      End If

    End If
  End Sub

  ''' <summary>
  ''' Every path ends in ExportOptions.Add; an exception on the first attempt is retried once
  ''' outside the protection, so a second failure reaches the caller.
  ''' </summary>
  Private Sub SetLLExportOption(Art As ListLabel25.LlExportOption, Wert As String)

    Try
      If objLL.ExportOptions.Contains(Art) Then
        objLL.ExportOptions.Add(Art, Wert)
      Else
        objLL.ExportOptions.Add(Art, Wert)
      End If

    Catch
      objLL.ExportOptions.Add(Art, Wert)
    End Try
  End Sub

  ''' <summary>
  ''' Set to the target name whenever ErstelleVorschauDatei renders for PDF.
  ''' </summary>
  Public Property Dateiname_ErstelltePDF As String

  ''' <summary>
  ''' Renders the provider once and returns a result list with one entry for Dateiname, or Nothing
  ''' when no provider is set or the print job cannot start. Preview, real printing and PDFs with a
  ''' page offset go into a preview file; a plain PDF is exported directly. Per header record the
  ''' provider defines variables, and unless only headers are wanted each detail record becomes a
  ''' table row or a label, with page breaks, blank lines and progress handled here.
  ''' </summary>
  Public Function ErstelleVorschauDatei(AktExemplar As Integer, Dateiname As String, FürVorschau As Boolean, FürPDF As Boolean, FürTatsächlichenAusdruck As Boolean, CombitAusgabeDialogAnzeigen As Boolean) As clsFormTypVorschauDateien
    Dim intSeiten As Integer
    Dim objVorschauDateien As clsFormTypVorschauDateien = Nothing
    Dim blnKeineDetails As Boolean
    Dim strZUGFeRDDatei As String = ""
    Dim objTempFile As clsTempFile
    Dim blnInfoFormSichtbar As Boolean = False

    ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, ">>ErstelleVorschaudatei ")
    ProgVars.AddDebug(TypDebugMeldungsArt.Info, String.Format("AktExemplar={0}, Dateiname={1}, FürVorschau={2},FürPDF={3},FürTatsächlichenAusdruck={4},CombitAusgabeDialogAnzeigen={5}", AktExemplar, Dateiname, FürVorschau, FürPDF, FürTatsächlichenAusdruck, CombitAusgabeDialogAnzeigen))

    If Not IsNothing(DatenProvider) Then
      ' Kept for the Exemplar variable, which callbacks publish as intAktExemplar - 1.
      intAktExemplar = AktExemplar

      If Not InfoForm Is Nothing Then
        Try
          blnInfoFormSichtbar = InfoForm.Visible
          InfoForm.Visible = False
        Catch ex As Exception
          InfoForm = Nothing
        End Try
      End If

      ' When a print or PDF output follows and the provider's BeforePrinting or
      ' BeforePDFErstellung returns False, the preview is rendered again (for PDF the target name
      ' is rederived first), and a viewer showing that preview file is reloaded. The nested call
      ' renders for preview only, so this condition is False inside it and cannot recurse.
      If (FürTatsächlichenAusdruck AndAlso Not DatenProvider.BeforePrinting) OrElse (FürPDF AndAlso Not DatenProvider.BeforePDFErstellung) Then
        If FürPDF Then Dateiname = CreatePDFDateiname()
        If Not objPreview Is Nothing AndAlso objPreview.LLView.FileName = DatenProvider.PreviewNode.Vorschaudatei.Dateiname Then
          objPreview.LLView.FileName = ""
          objPreview.LLView.FileName = DatenProvider.PreviewNode.Vorschaudatei.Dateiname
        End If
        ErstelleVorschauDateiFürPreview()
      End If

      If FürPDF Then Dateiname_ErstelltePDF = Dateiname

      ' The info window was hidden only around the optional re-render above.
      If blnInfoFormSichtbar Then InfoForm.Visible = blnInfoFormSichtbar

      objVorschauDateien = New clsFormTypVorschauDateien(DatenProvider, Nothing, intFormNummer, intVorlageNr)
      objVorschauDateien.ThreadKey = ThreadKey

      ' When StartLL creates the engine it also resets the mode and the print tray settings; from
      ' here until the detach after the loop the provider reaches the engine through its LL
      ' property.
      StartLL()
      objDatenProvider.LL = objLL

      For intDurchlauf As Integer = 1 To 1
        ' Per-render state: chart assumption on, header cursor at 0, row count for progress, and
        ' label mode when BerichtArt is 1.
        VariablenFürFormGestaltung = True
        DatenProvider.StartAusgabe()
        blnEigeneFortschrittErmittlung = True
        blnEnthältChart = True
        DatenProvider.intCurLineKopf = 0
        intDetailsRows = DatenProvider.AnzahlDetailRows
        blnAusgabeAlsLabel = (VorlageSchachtInfo.BerichtArt = 1)

        ' Incremental preview is used only when rendering for preview into a viewer that has no
        ' file yet: the engine then draws into the viewer control while writing
        ' DateinamePreviewDatei. In every other case the file is produced without incremental
        ' display.
        If FürVorschau AndAlso Not IsNothing(objPreview) Then
          Try
            If objPreview.LLView.FileName = "" Then
              Try
                ProgVars.AddDebug(TypDebugMeldungsArt.Info, "Vor setzen der Previewdatei '" & DateinamePreviewDatei & "'")
                objLL.PreviewControl = objPreview.LLView
                objLL.IncrementalPreview = True
                objPreview.LLView.FileName = DateinamePreviewDatei
                SetLLExportOption(CType(4, ListLabel25.LlExportOption), "0")
              Catch ex As Exception
                ProgVars.PrintDebug("Setzen Previewdatei", ex)
              End Try
            Else
              objLL.IncrementalPreview = False
              SetLLExportOption(CType(4, ListLabel25.LlExportOption), "1")
            End If
          Catch ex As Exception
          End Try
        Else
          objLL.IncrementalPreview = False
          SetLLExportOption(CType(4, ListLabel25.LlExportOption), "1")
        End If

        ' Preview, real printing and PDF with a SeitenOffset all produce a preview file; the
        ' offset case needs it because the total page count is only known at the end and is
        ' patched into the file before conversion. A PDF without offset goes straight to the
        ' export.
        If (FürVorschau OrElse FürTatsächlichenAusdruck) OrElse (FürPDF AndAlso DatenProvider.SeitenOffset <> 0) Then
          objLL.AutoDestination = LlPrintMode.Preview
          SetLLExportOption(CType(3, ListLabel25.LlExportOption), "PRV")
        ElseIf FürPDF Then
          objLL.AutoDestination = LlPrintMode.Export
          SetLLExportOption(CType(3, ListLabel25.LlExportOption), "PDF")
        End If

        ' Export path and file name are split from Dateiname; option string 46 receives the full
        ' name, replacing the preview name StartLL2 stored there.
        SetLLExportOption(CType(2, ListLabel25.LlExportOption), Quatero.Basis.IxmeTo.UtilDienst.GetPathName(Dateiname))
        SetLLExportOption(CType(1, ListLabel25.LlExportOption), Quatero.Basis.IxmeTo.UtilDienst.GetFileName(Dateiname))

        objLL.Core.LlSetOptionString(CType(46, ListLabel25.LlOptionString), Dateiname)
        objLL.AutoBoxType = LlBoxType.None

        If DatenProvider.FaxNrEmpfänger <> "" Then
          objLL.Core.LlSetOptionString(CType(35, ListLabel25.LlOptionString), DatenProvider.FaxNrEmpfänger)
          objLL.Core.LlSetOptionString(CType(34, ListLabel25.LlOptionString), DatenProvider.FaxNameEmpfänger)

          objLL.Core.LlSetOptionString(CType(37, ListLabel25.LlOptionString), ProgVars.FaxAbsendername)
          objLL.Core.LlSetOptionString(CType(38, ListLabel25.LlOptionString), ProgVars.FaxAbsenderFirmenbezeichnung)
          objLL.Core.LlSetOptionString(CType(39, ListLabel25.LlOptionString), ProgVars.FaxAbsenderAbteilung)

          If ProgVars.FaxnummerInZwischenablageÜbertragen Then My.Computer.Clipboard.SetText(DatenProvider.FaxNrEmpfänger)
        End If

        ' Initial definition pass before the job starts: provider and tray variables, Exemplar,
        ' AusgabeModus, AnzahlSeiten 0, all fields in design mode, and the two line images.
        DatenProvider.DruckVariablenDefinieren(Me, False)
        VorlageSchachtInfo.DruckvariablenDefinieren(Me, False)

        objLL.Variables.Add("Exemplar", intAktExemplar - 1)
        objLL.Variables.Add("AusgabeModus", CInt(intAusgabeModus))

        SetVariable("AnzahlSeiten", 0, "", False, False, False)

        DatenProvider.DruckfelderDefinieren(Me, True)

        objLL.Core.LlDefineFieldExt("LinieEinfach", ProgVars.FormularPfad & "LEinfach.BMP", LlFieldType.Drawing)
        objLL.Core.LlDefineFieldExt("LinieDoppelt", ProgVars.FormularPfad & "LDoppelt.BMP", LlFieldType.Drawing)

        objVorschauDateien.Add(New clsBaseAusgabeErgebnis(1, 1, Dateiname))

        ' The pre-output hook sees the result list before the print job starts.
        If Not IsNothing(delAufrufVorAusgabe) Then delAufrufVorAusgabe.Invoke(objVorschauDateien)

        objLL.ExportOptions.Add(CType(1, ListLabel25.LlExportOption), Quatero.Basis.IxmeTo.UtilDienst.GetFileName(Dateiname))

        ' With the output dialog the job is started with a box and an options dialog owned by the
        ' preview window, so objPreview must exist. If the user picks PDF there, a ZUGFeRD XML is
        ' created and embedded in PDF/A mode; the XRechnung variant fixes conformance level
        ' XRECHNUNG and version 2.1, other variants use the provider's level with version 0. Any
        ' failure in the dialog makes the method return Nothing.
        If CombitAusgabeDialogAnzeigen Then
          objLL.Core.LlPrintWithBoxStart(CType(VorlageSchachtInfo.BerichtArt, ListLabel25.LlProject), ProgVars.GetDateinameAllgemein(VorlageSchachtInfo.FormatDatei), CType(3072, LlPrintMode), LlBoxType.None, objPreview.Handle, "Ausgabe " & DatenProvider.Ausgabebezeichnung)
          Try
            objLL.Core.LlPrintOptionsDialog(objPreview.Handle, "Ausgabeoptionen - " & DatenProvider.Ausgabebezeichnung)

            If objLL.Core.LlPrintGetOptionString(CType(2, LlPrintOptionString)) = "PDF" Then
              If DatenProvider.ZUGFeRD_XML_MitPDF_Erstellen OrElse (DatenProvider.ZUGFeRDErzwingen OrElse VorlageSchachtInfo.ZUGFeRDEnabled) Then
                strZUGFeRDDatei = DatenProvider.GetZUGFeRDXMLDatei(ProgVars, "")
                If strZUGFeRDDatei <> "" Then
                  ProgVars.AddDebug(TypDebugMeldungsArt.Info, "ZUGFeRD Datei erstellt: " & strZUGFeRDDatei)
                  If DatenProvider.ZUGFeRD_Variante = clsZUGFeRD_Varianten.Variante.PDFMitXRechnung Then
                    objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "PDF.ZUGFeRDConformanceLevel", "XRECHNUNG")
                    objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "PDF.ZUGFeRDVersion", "2.1")
                  Else
                    objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "PDF.ZUGFeRDConformanceLevel", DatenProvider.GetZUGFeRDConformanceLevel)
                    objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "PDF.ZUGFeRDVersion", "0")
                  End If
                  objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "PDF.PDFAMode", "1")
                  objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "PDF.ZUGFeRDXmlPath", strZUGFeRDDatei)
                  objTempFile = New clsTempFile(strZUGFeRDDatei)
                  objTempFile.AutoDelete = True
                Else
                  ProgVars.AddDebug(TypDebugMeldungsArt.ErrorMsg, "Keine ZUGFeRD Datei erstellt")
                End If
              Else
                ProgVars.AddDebug(TypDebugMeldungsArt.Info, "ZUGFeRD in Schachteinstellungen deaktiviert")
              End If
            End If
          Catch ex As Exception
            Return Nothing
          End Try

        ElseIf (FürVorschau OrElse FürTatsächlichenAusdruck) OrElse (FürPDF AndAlso DatenProvider.SeitenOffset <> 0) Then
          ' Preview-file job; a failing start is shown to the user and Nothing is returned.
          objLL.AutoDestination = LlPrintMode.Preview
          Try
            objLL.Core.LlPrintStart(CType(VorlageSchachtInfo.BerichtArt, ListLabel25.LlProject), ProgVars.GetDateinameAllgemein(VorlageSchachtInfo.FormatDatei), LlPrintMode.Preview)
          Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
          End Try

        ElseIf FürPDF Then
          ' Direct PDF export, quiet and without showing the result, into the path and name split
          ' from Dateiname. A ZUGFeRD XML is embedded when the provider requests or forces it or
          ' the template enables it; if creation yields no file, the PDF is exported without it.
          objLL.AutoDestination = LlPrintMode.Export
          objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "Export.File", Quatero.Basis.IxmeTo.UtilDienst.GetFileName(Dateiname))
          objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "Export.Path", Quatero.Basis.IxmeTo.UtilDienst.GetPathName(Dateiname))
          objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "Export.Quiet", "1")
          objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "Export.ShowResult", "0")

          If (DatenProvider.ZUGFeRD_XML_MitPDF_Erstellen OrElse DatenProvider.ZUGFeRDErzwingen) OrElse VorlageSchachtInfo.ZUGFeRDEnabled Then
            ProgVars.AddDebug(TypDebugMeldungsArt.Info, "Aufruf ZUGFeRD Datei erstellen")
            strZUGFeRDDatei = DatenProvider.GetZUGFeRDXMLDatei(ProgVars, "")
            If strZUGFeRDDatei <> "" Then
              ProgVars.AddDebug(TypDebugMeldungsArt.Info, "ZUGFeRD Datei erstellt: " & strZUGFeRDDatei)
              objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "PDF.PDFAMode", "1")
              objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "PDF.ZUGFeRDXmlPath", strZUGFeRDDatei)
              If DatenProvider.ZUGFeRD_Variante = clsZUGFeRD_Varianten.Variante.PDFMitXRechnung Then
                objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "PDF.ZUGFeRDConformanceLevel", "XRECHNUNG")
                objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "PDF.ZUGFeRDVersion", "2.1")
              Else
                objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "PDF.ZUGFeRDConformanceLevel", DatenProvider.GetZUGFeRDConformanceLevel)
                objLL.Core.LlXSetParameter(LlExtensionType.Export, "PDF", "PDF.ZUGFeRDVersion", "0")
              End If
              objTempFile = New clsTempFile(strZUGFeRDDatei)
              objTempFile.AutoDelete = True
            Else
              ProgVars.AddDebug(TypDebugMeldungsArt.Info, "Keine ZUGFeRD Datei erstellt")
            End If
          Else
            ProgVars.AddDebug(TypDebugMeldungsArt.Info, "ZUGFeRD in Schachteinstellungen deaktiviert")
          End If

          objLL.Core.LlPrintStart(CType(VorlageSchachtInfo.BerichtArt, ListLabel25.LlProject), ProgVars.GetDateinameAllgemein(VorlageSchachtInfo.FormatDatei), LlPrintMode.Export)
          objLL.Core.LlPrintSetOptionString(CType(2, LlPrintOptionString), "PDF")
        End If

        ' For outputs that go through a preview file the engine also exports the form element
        ' values as XML to Dateiname plus .evrovanTmp (evrovanTMP094107250.LL becomes
        ' evrovanTMP094107250.LL.evrovanTmp); that is the file
        ' LLXMLDateiAlsVariablenAnDatenprovider reads back.
        If (FürTatsächlichenAusdruck OrElse FürVorschau) OrElse (FürPDF AndAlso DatenProvider.SeitenOffset <> 0) Then
          DatenProvider.LLFormularElementeWertedatei = Dateiname & ".evrovanTmp"
          With objLL
            .ProjectParameters(CType(22, LlProjectParameter)).Value = "XML"
            .ProjectParameters(CType(24, LlProjectParameter)).Value = "0"
            .ProjectParameters(CType(25, LlProjectParameter)).Value = "1"
            objLL.Core.LlXSetParameter(LlExtensionType.Export, "XML", "Export.Quiet", "1")
            objLL.Core.LlXSetParameter(LlExtensionType.Export, "", "Export.ShowResult", "0")
            .ProjectParameters(CType(23, LlProjectParameter)).Value = DatenProvider.LLFormularElementeWertedatei
          End With
        End If

        ' If the template uses the KeineDetailsAusgeben variable, each header record yields a
        ' single row and the detail loop is skipped.
        blnKeineDetails = objLL.Core.LlPrintIsVariableUsed("KeineDetailsAusgeben")

        ' The header cursor starts at -1 so NextKopfsatz moves to the first record. For each
        ' header AnzahlSeiten is reset, variables are defined for design and then for output, and
        ' stored form values are passed back to the engine.
        DatenProvider.intCurLineKopf = -1
        Do While Not DatenProvider.KopfEOF
          DatenProvider.NextKopfsatz()

          SetVariable("AnzahlSeiten", 0, "", False, False)
          DatenProvider.DruckVariablenDefinieren(Me, True)
          DatenProvider.DruckVariablenDefinieren(Me, False)
          DatenProvider.LLFormularWerteÜbergeben(Me)

          ' Header-only lists: LLPrint starts the output for this header, then one row is written
          ' with all fields defined; an exception from LLPrint ends the header loop.
          If blnKeineDetails AndAlso Not (VorlageSchachtInfo.BerichtArt = 1) Then
            Try
              LLPrint()
            Catch ex As Exception
              Exit Do
            End Try
            DatenProvider.DruckfelderDefinieren(Me, True)
            DruckZeileAbschließen()
          ElseIf VorlageSchachtInfo.BerichtArt <> 1 OrElse DatenProvider.AnzahlDetailRows = 0 Then
            Try
              LLPrint()
            Catch ex As Exception
              Exit Do
            End Try
          End If

          DatenProvider.intCurLineDetails = -1
          Do While Not blnKeineDetails AndAlso Not DatenProvider.DetailEOF
            DatenProvider.NextDetailsatz()
            ProgVars.AddDebug(TypDebugMeldungsArt.Info, "verarbeite Datensatznr.: " & CStr(DatenProvider.intCurLineDetails))

            If VorlageSchachtInfo.BerichtArt = 1 Then intEtikettNr += 1
            SetVariable("EtikettNr", intEtikettNr, "", False, False)

            DatenProvider.DruckfelderDefinieren(Me, False)

            If blnEigeneFortschrittErmittlung Then
              If Not IsNothing(delUpdateTreeNodeProgressbar) Then
                Try
                  ' Progress is 100 * row / rows - 1, rounded: row 49 of 100 reports 48.
                  delUpdateTreeNodeProgressbar.Invoke(ThreadKey, CType(Math.Round(100 * DatenProvider.intCurLineDetails / intDetailsRows - 1), Short))
                Catch ex As Exception
                  If intDetailsRows > 0 AndAlso DatenProvider.intCurLineDetails > 0 Then
                    If DatenProvider.intCurLineDetails Mod intDetailsRows = 0 Then delUpdateTreeNodeProgressbar.Invoke(ThreadKey, CType(Math.Round(100 * DatenProvider.intCurLineDetails / intDetailsRows - 1), Short))
                  End If
                End Try
              End If
            End If

            If Not delCheckSetToPage Is Nothing AndAlso DatenProvider.SetToVorschauPage = -1 Then
              If delCheckSetToPage.Invoke() Then DatenProvider.SetToVorschauPage = objLL.Core.LlPrintGetCurrentPage()
            End If

            ' Labels print one label per detail row.
            If VorlageSchachtInfo.BerichtArt = 1 Then
              LLPrint()
            Else
              If blnEnthältChart Then
                Try
                  objLL.Core.LlPrintDeclareChartRow(CType(2, LlDeclareChartRow))
                Catch ex As Exception
                  blnEnthältChart = False
                End Try
              End If

              ' After SeitenumbruchEinfügen the row output here is skipped once and the flag
              ' cleared; otherwise the row is written, with LLPrint and a retry on each -998
              ' result.
              If Not blnSeitenumbruchEingefügt Then
                m_blnLeereSeite = False
                Do While objLL.Core.LlPrintFields() = -998
                  LLPrint()
                  m_blnLeereSeite = True
                Loop
              Else
                blnSeitenumbruchEingefügt = False
              End If

              ' Blank lines between positions are written only when the provider always wants them
              ' or the page already has content, so a fresh page does not start blank. If a blank
              ' line hits -998 the page is advanced and, unless ImmerLeerzeilenErzeugen is set,
              ' the remaining blank lines are dropped; with it set the same blank line is retried
              ' on the new page. With 2 blank lines and a full page at the first, none is written
              ' without the flag.
              If (DatenProvider.ImmerLeerzeilenErzeugen OrElse Not m_blnLeereSeite) AndAlso DatenProvider.LeerzeilenZwischenPositionen > 0 Then
                For intLeerzeile As Short = 1 To CShort(DatenProvider.LeerzeilenZwischenPositionen)
                  DatenProvider.LeerzeileErzeugen(Me)
                  m_blnLeereSeite = False
                  Do While objLL.Core.LlPrintFields() = -998
                    LLPrint()
                    m_blnLeereSeite = True
                    If Not DatenProvider.ImmerLeerzeilenErzeugen Then Exit For
                  Loop
                Next
              End If
            End If
          Loop

          ' The engine page counter plus the provider's SeitenOffset becomes AnzahlSeiten: 3 pages
          ' with offset 2 gives 5.
          intSeiten = objLL.Core.LlPrintGetCurrentPage()
          SetVariable("AnzahlSeiten", intSeiten + DatenProvider.SeitenOffset, "", False, False)
        Loop

        ' Final 100 percent; errors from the callback are ignored.
        If blnEigeneFortschrittErmittlung Then
          If Not IsNothing(delUpdateTreeNodeProgressbar) Then
            Try
              delUpdateTreeNodeProgressbar.Invoke(ThreadKey, 100)
            Catch ex As Exception
            End Try
          End If
        End If

        ' Errors while ending the job are only logged, so the engine is still closed below.
        Try
          objLL.Core.LlPrintEnd()
        Catch ex As Exception
          ProgVars.PrintDebug("objLL.Core.LlPrintEnd()", ex)
        End Try
      Next

      ' The provider is detached and the engine closed before any event or hook below runs.
      objDatenProvider.LL = Nothing
      EndLL()

      ' Preview renders notify subscribers with the provider and the post-output hook with the
      ' result file name.
      If FürVorschau Then
        RaiseEvent VorschauErstellt(objDatenProvider)

        If Not IsNothing(delAufrufNachAusgabe) Then
          Try
            delAufrufNachAusgabe.Invoke(ThreadKey, objVorschauDateien.Item(1).Dateiname)
          Catch ex As Exception
            ProgVars.PrintDebug("delAufrufNachAusgabe.Invoke", ex)
          End Try
        End If
      ElseIf FürPDF Then
        ' PDFs with a page offset are finished in two steps: the [AnzahlSeiten] placeholder is
        ' overwritten with a blank and the total (3 pages, offset 2 gives " 5"), then PreviewFile
        ' converts the preview into the PDF.
        If DatenProvider.SeitenOffset <> 0 Then
          ReplaceInVorschaudatei(Dateiname, "[AnzahlSeiten]", " " & CStr(intSeiten + DatenProvider.SeitenOffset))
          Dim objPreviewFile As New PreviewFile(DateinamePreviewDatei)
          objPreviewFile.ConvertTo(Dateiname, "PDF")
          objPreviewFile.Close()
        End If
      End If
    End If

    ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "ErstelleVorschaudatei>>")

    Return objVorschauDateien
  End Function

  ''' <summary>
  ''' Patches text inside a file without changing its length. The file is renamed to .tmp, copied
  ''' back in 4096-byte chunks and the .tmp removed. A match compares each character of OldString
  ''' with every second byte (positions 0, 2, 4, ...); the replacement writes NewString into those
  ''' same positions, pads with blanks (32) and drops characters beyond the length of OldString.
  ''' [AnzahlSeiten] replaced by " 5" becomes a blank, a 5 and twelve blanks.
  ''' </summary>
  Private Sub ReplaceInVorschaudatei(Dateiname As String, OldString As String, NewString As String)
    Dim objReader As BinaryReader
    Dim objWriter As BinaryWriter
    Dim intPuffergröße As Integer = 4096
    Dim bytPuffer(intPuffergröße - 1) As Byte
    Dim bytPufferNächster(intPuffergröße - 1) As Byte
    Dim intGelesen As Integer
    Dim intGelesenNächster As Integer
    Dim intPos As Integer
    Dim intZeichen As Integer
    Dim intZeichen2 As Integer
    Dim blnGefunden As Boolean

    If UtilSystem.FileExist(Dateiname & ".tmp") Then Kill(Dateiname & ".tmp")
    Rename(Dateiname, Dateiname & ".tmp")

    objReader = New BinaryReader(New FileStream(Dateiname & ".tmp", FileMode.Open))
    objWriter = New BinaryWriter(New FileStream(Dateiname, FileMode.Create), New ASCIIEncoding)

    Do
      ' A chunk already read ahead for a match crossing the chunk boundary is used as the next
      ' chunk instead of reading again, so patches written into it are kept.
      If intGelesenNächster > 0 Then
        For intKopie As Integer = 0 To intPuffergröße - 1
          bytPuffer(intKopie) = bytPufferNächster(intKopie)
        Next
        intGelesen = intGelesenNächster
      Else
        intGelesen = objReader.Read(bytPuffer, 0, intPuffergröße)
      End If
      intGelesenNächster = 0

      If intGelesen > 0 Then
        intPos = 0
        Do While intPos <= intGelesen - 1
          If bytPuffer(intPos) = Asc(OldString.Chars(0)) Then
            blnGefunden = True
            For intZeichen = 1 To OldString.Length - 1
              ' The match runs past the current buffer: the next chunk is read now, and the rest
              ' of the text is compared and patched there.
              If Not (intPos + 2 * intZeichen < intPuffergröße) Then
                ' Suchtext reicht in den nächsten Puffer
                intGelesenNächster = objReader.Read(bytPufferNächster, 0, intPuffergröße)
                For intZeichen2 = intZeichen To OldString.Length - 1
                  If Not (bytPufferNächster((intZeichen2 - intZeichen) * 2) = Asc(OldString.Chars(intZeichen2))) Then
                    blnGefunden = False
                    Exit For
                  End If
                Next
                If blnGefunden Then
                  For intNeu As Integer = 0 To OldString.Length - 1
                    If Not (intPos + intNeu * 2 < intGelesen) Then
                      If intNeu > NewString.Length - 1 Then
                        bytPufferNächster(intPos + intNeu * 2 - intGelesen) = 32
                      Else
                        bytPufferNächster(intPos + intNeu * 2 - intGelesen) = CByte(Asc(NewString.Chars(intNeu)))
                      End If
                    Else
                      If intNeu > NewString.Length - 1 Then
                        bytPuffer(intPos + 2 * intNeu) = 32
                      Else
                        bytPuffer(intPos + 2 * intNeu) = CByte(Asc(NewString.Chars(intNeu)))
                      End If
                    End If
                  Next
                  blnGefunden = False
                  ' Ends scanning of the current buffer after a boundary match.
                  intPos = intPuffergröße
                End If
                Exit For
              End If

              If Not (bytPuffer(intPos + 2 * intZeichen) = Asc(OldString.Chars(intZeichen))) Then
                blnGefunden = False
                Exit For
              End If
            Next

            If blnGefunden Then
              For intZeichen = 0 To OldString.Length - 1
                If intZeichen > NewString.Length - 1 Then
                  bytPuffer(intPos + 2 * intZeichen) = 32
                Else
                  bytPuffer(intPos + 2 * intZeichen) = CByte(Asc(NewString.Chars(intZeichen)))
                End If
              Next
            End If
          End If
          intPos += 1
        Loop

        objWriter.Write(bytPuffer, 0, intGelesen)
      End If
    Loop While intGelesen <> 0

    objWriter.Close()
    objReader.Close()

    If UtilSystem.FileExist(Dateiname & ".tmp") Then Kill(Dateiname & ".tmp")
  End Sub

  ''' <summary>
  ''' Renders the given copy into a new temporary preview file for printing and returns its name, or
  ''' an empty string without a provider. The print tray settings are saved and restored because
  ''' opening the engine resets them.
  ''' </summary>
  Public Function ErstelleVorschauDateiFürAusdruck(AktExemplar As Integer) As String
    Dim strDateiname As String = ""

    If Not IsNothing(DatenProvider) Then
      strDateiname = CreatePreviewDateiname()
      Dim objSchachtInfo As clsBaseDruckerSchacht = SchachteinstellungenFürAusdruck
      ErstelleVorschauDatei(AktExemplar, strDateiname, False, False, True)
      SchachteinstellungenFürAusdruck = objSchachtInfo
      Return strDateiname
    Else
      Return ""
    End If
  End Function

  ''' <summary>
  ''' Name precedence: PDFArchivdateiMailVersand, then the provider's DefaultPDFDateiname, then
  ''' PDFArchivdatei, read from the template settings or, without them, from the print settings. A
  ''' name without a folder gets the provider's default storage path; placeholders are replaced from
  ''' the provider's variables in file-name mode, the name is resolved through GetDateinameAllgemein
  ''' and its folder created, ignoring errors. Cover-sheet outputs replace the last four characters:
  ''' Rechnung.pdf becomes Rechnung_Deckblatt.pdf.
  ''' </summary>
  Public Function CreatePDFDateiname() As String
    Dim strDateiname As String = ""
    Dim objPlatzhalterErsetzen As New clsPlatzhalterErsetzen

    If Not VorlageSchachtInfo Is Nothing Then
      strDateiname = VorlageSchachtInfo.PDFArchivdateiMailVersand
      If IsNothing(strDateiname) OrElse strDateiname.Trim() = "" Then strDateiname = DatenProvider.DefaultPDFDateiname()
      If IsNothing(strDateiname) OrElse strDateiname.Trim() = "" Then strDateiname = VorlageSchachtInfo.PDFArchivdatei
    Else
      strDateiname = SchachteinstellungenFürAusdruck.PDFArchivdateiMailVersand
      If IsNothing(strDateiname) OrElse strDateiname.Trim() = "" Then strDateiname = DatenProvider.DefaultPDFDateiname()
      If IsNothing(strDateiname) OrElse strDateiname.Trim() = "" Then strDateiname = SchachteinstellungenFürAusdruck.PDFArchivdatei
    End If

    If Quatero.Basis.Datentypen.UtilString.GetPathName(strDateiname) = "" AndAlso DatenProvider.DefaultPDFAblagepfad() <> "" Then
      strDateiname = Path.Combine(DatenProvider.DefaultPDFAblagepfad(), strDateiname)
    End If

    If strDateiname <> "" Then
      objPlatzhalterErsetzen.DruckDatum = DatenProvider.DruckDatum
      objPlatzhalterErsetzen.InitVariablen()
      objPlatzhalterErsetzen.CreateFileName = True
      objPlatzhalterErsetzen.VariablenFürDateinameerzeugung = True
      DatenProvider.DruckVariablenDefinieren(objPlatzhalterErsetzen, False)
      strDateiname = objPlatzhalterErsetzen.PlatzhalterErsetzen(strDateiname)
      objPlatzhalterErsetzen.VariablenFürDateinameerzeugung = False

      strDateiname = ProgVars.GetDateinameAllgemein(strDateiname)
      Try
        MkDir(Quatero.Basis.Datentypen.UtilString.GetPathName(strDateiname))
      Catch ex As Exception
      End Try
    End If

    If DatenProvider.UseDeckblattDatei Then strDateiname = Left(strDateiname, strDateiname.Length - 4) & "_Deckblatt.pdf"

    Return strDateiname
  End Function

  ''' <summary>
  ''' Name for the archive copy: only PDFArchivdatei with placeholders replaced, without fallbacks,
  ''' default folder or cover-sheet suffix; an empty setting yields an empty name.
  ''' </summary>
  Public Function CreatePDFDateinameFuerKopie() As String
    Dim strDateiname As String = ""
    Dim objPlatzhalterErsetzen As New clsPlatzhalterErsetzen

    If Not VorlageSchachtInfo Is Nothing Then
      strDateiname = VorlageSchachtInfo.PDFArchivdatei
    Else
      strDateiname = SchachteinstellungenFürAusdruck.PDFArchivdatei
    End If

    If strDateiname <> "" Then
      objPlatzhalterErsetzen.DruckDatum = DatenProvider.DruckDatum
      objPlatzhalterErsetzen.InitVariablen()
      objPlatzhalterErsetzen.CreateFileName = True
      objPlatzhalterErsetzen.VariablenFürDateinameerzeugung = True
      DatenProvider.DruckVariablenDefinieren(objPlatzhalterErsetzen, False)
      strDateiname = objPlatzhalterErsetzen.PlatzhalterErsetzen(strDateiname)
      objPlatzhalterErsetzen.VariablenFürDateinameerzeugung = False

      strDateiname = ProgVars.GetDateinameAllgemein(strDateiname)
      Try
        MkDir(Quatero.Basis.Datentypen.UtilString.GetPathName(strDateiname))
      Catch ex As Exception
      End Try
    End If

    Return strDateiname
  End Function

  ''' <summary>
  ''' Runs the provider's BeforePDFErstellung hook, derives the name, renders, and returns the
  ''' derived name.
  ''' </summary>
  Public Function ErstellePDF() As String

    DatenProvider.BeforePDFErstellung()

    Dim strR As String = Me.CreatePDFDateiname()

    ErstellePDF(strR)

    Return strR

  End Function

  Public Function ErstellePDF(Dateiname As String) As Boolean

    Return ErstellePDF(Dateiname, True)

  End Function

  ''' <summary>
  ''' Renders the PDF and then runs all follow-up work; an empty name does nothing and returns True,
  ''' any exception returns False. The archiving paths pass False for AusdruckErstelltEvent, which
  ''' suppresses the AusdruckErstellt event.
  ''' </summary>
  Public Function ErstellePDF(Dateiname As String, AusdruckErstelltEvent As Boolean) As Boolean
    Try

      If Dateiname <> "" Then

        Me.ErstelleVorschauDatei(1, Dateiname, False, True, False)

        If Not InfoForm Is Nothing Then
          Try
            InfoForm.Visible = False
          Catch ex As Exception
            InfoForm = Nothing
          End Try
        End If

        ' Recording the PDF on the provider lets the archiving methods reuse it instead of
        ' rendering again.
        DatenProvider.PDFErstellt = True
        DatenProvider.PDFDateiname = Dateiname

        RaiseEvent PDFDateiErstellt(Dateiname, DatenProvider)

        ' With PDFWieAusdruckBehandeln a PDF counts like a printout: ELO archiving runs unless
        ' already done or the print settings are in ELO mode, the own document archiving runs
        ' unless already done, and AusdruckErstellt is raised if requested.
        If ProgVars.PDFWieAusdruckBehandeln Then

          If DatenProvider.UnterstuetztArchivierung Then
            If Not DatenProvider.ELOArchiviert AndAlso Not Me.SchachteinstellungenFürAusdruck.Schachteinstellungen.ELOEinstellungen Then Me.CheckELOArchivierung()

            If Not DatenProvider.EvrovanArchiviert Then Me.CheckEvrovanArchivierung()

          End If

          If AusdruckErstelltEvent Then
            Try
              RaiseEvent AusdruckErstellt(Me.DatenProvider)
            Catch ex As Exception
            End Try
          End If

        End If

        ' A configured archive copy is written under CreatePDFDateinameFuerKopie; a copy failure
        ' is shown but does not fail the method.
        If SchachteinstellungenFürAusdruck.PDFArchivdatei <> "" Then
          Try
            FileCopy(Dateiname, Me.CreatePDFDateinameFuerKopie)
          Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler - PDF Kopie erstellen")
          End Try
        End If

        ' The info window is shown afterwards even if it was hidden before.
        If Not InfoForm Is Nothing Then
          InfoForm.Visible = True
        End If

        ' A separate ZUGFeRD XML is created next to the PDF when requested; its name is stored on
        ' the provider, where the mail branch of AddDocument picks it up as attachment.
        If DatenProvider.ZUGFeRD_XML_MitPDF_Erstellen Then
          ProgVars.AddDebug(TypDebugMeldungsArt.Info, "Aufruf ZUGFeRD Datei erstellen")

          DatenProvider.ZUGFeRD_XML_MitPDF_Dateiname = DatenProvider.GetZUGFeRDXMLDatei(ProgVars, Dateiname)

          RaiseEvent ZUGFeRD_Datei_Erstellt(DatenProvider.ZUGFeRD_XML_MitPDF_Dateiname, DatenProvider)

          Dateiname = DatenProvider.ZUGFeRD_XML_MitPDF_Dateiname

        End If
      End If

    Catch ex As Exception
      Return False
    End Try
    Return True
  End Function

  ''' <summary>
  ''' True when the print settings' report type is a label project.
  ''' </summary>
  Public Function AusgabeAlsLabel() As Boolean
    Return Me.SchachteinstellungenFürAusdruck.BerichtArt = ListLabel25.LlProject.Label
  End Function

  Public Sub CheckELOArchivierung()
    ' Returns at once when the document is archived or an ELO archiving run is in progress;
    ' archiving itself prints or renders PDFs whose follow-up code calls back here, and this guard
    ' stops that recursion. Either registry switch starts StartEloArchivierung.
    If DatenProvider.ELOArchiviert Or blnBeiELOArchivierung Then Exit Sub
    ' Elo Archivierung verfügbar wenn:
    ' 1. Docbox aktiviert und vorhanden
    ' 2. Elo Archivierung mit oder ohne Postbox - Nutzung

    If ELOArchivierung() OrElse DocboxArchivierung() Then StartEloArchivierung()

  End Sub

  Public Sub StartEloArchivierung()

    ' ELO route when the registry switch is on and ELO tray settings exist for this computer;
    ' otherwise the Docbox route below.
    If ELOArchivierung() AndAlso ELOArchivierungVerfügbar() Then

      Dim objELOVorgaben As New ELOVorgaben

      ' With ArchivOption 0 the user is asked once per provider; the answer is stored on the
      ' provider, and anything but Yes cancels archiving.
      If objELOVorgaben.ArchivOption = 0 Then
        ' Frage, so oder so
        If Not DatenProvider.EloFrageBereitsgestellt Then
          DatenProvider.EloFrageAntwort = EvrovanMsgBox.Show("Möchten Sie das Dokument '" & DatenProvider.Ausgabebezeichnung & "' archivieren?", EvrovanMsgBoxStyle.ButtonYesNoCustum Or EvrovanMsgBoxStyle.PictureExclamation, "Archivieren", "Nicht archivieren", "ELO Bestätigung")
          DatenProvider.EloFrageBereitsgestellt = True
        End If
        If DatenProvider.EloFrageAntwort <> EvrovanMsgBoxResult.EvrovanYes Then Exit Sub
      End If

      Dim objELO As Elo.ELO
      objELO = New Elo.ELO
      ' ELO is started minimized before either archiving route.
      objELO.Starten(Elo.ELO.WindowState.MINIMIZE)


      ' Templates archiving via PDF export hand a PDF to ELO; others print into the ELO postbox,
      ' which only happens while the postbox is empty.
      If VorlageSchachtInfo.ArchivierungÜberPDFExport Then
        If DatenProvider.ELOArchiviert = False Then
          blnBeiELOArchivierung = True

          VorschauDateiÜberELO_PDFArchivieren(objELO)

          blnBeiELOArchivierung = False
        End If
      Else

        If objELO.IsPostboxLeer(True) Then
          If DatenProvider.ELOArchiviert = False Then
            blnBeiELOArchivierung = True

            VorschauDateiÜberELOPostboxArchivieren(objELO)

            blnBeiELOArchivierung = False
          End If
        End If
      End If
    Else
      ' Docbox route: only for templates archiving via PDF export; depending on DocboxConfig the
      ' user is asked once per provider, as above.
      If DocboxArchivierung() Then
        If VorlageSchachtInfo.ArchivierungÜberPDFExport Then
          If DocboxConfig.ArchivierungFrage = DocboxConfig.ArchivierungFrageOption.VorArchivierungFragen Then

            If Not DatenProvider.EloFrageBereitsgestellt Then
              DatenProvider.EloFrageAntwort = EvrovanMsgBox.Show("Möchten Sie das Dokument '" & DatenProvider.Ausgabebezeichnung & "' archivieren?", EvrovanMsgBoxStyle.ButtonYesNoCustum Or EvrovanMsgBoxStyle.PictureExclamation, "Archivieren", "Nicht archivieren", "Docbox Bestätigung")
              DatenProvider.EloFrageBereitsgestellt = True
            End If
            If DatenProvider.EloFrageAntwort <> EvrovanMsgBoxResult.EvrovanYes Then Exit Sub
          End If

          If Not DatenProvider.ELOArchiviert Then
            blnBeiELOArchivierung = True

            ' One Docbox provider per data provider, in batch mode, created on first use; if its
            ' configuration check fails nothing is archived and the in-progress flag is cleared.
            If DatenProvider.DocboxProvider Is Nothing Then
              Dim objDocboxProvider As New Docbox.ArchivProvider
              objDocboxProvider.Stapelverarbeitung = True
              If objDocboxProvider.CheckConfig() Then
                DatenProvider.DocboxProvider = objDocboxProvider
              Else
                DatenProvider.DocboxProvider = Nothing
                blnBeiELOArchivierung = False
                Exit Sub
              End If
            End If
            VorschauDateiÜberDocBox_PDFArchivieren(DatenProvider.DocboxProvider)

            blnBeiELOArchivierung = False
          End If
        Else
          ' Templates without PDF-export archiving are not archived through Docbox; a notice is
          ' shown only for providers that support archiving.
          If DatenProvider.UnterstuetztArchivierung Then
            EvrovanMsgBox.Show("Die Docbox Archivierung ist für die gewählte Vorlage nicht aktiviert!" & vbNewLine & "Docbox Archivierung wurde abgebrochen.", EvrovanMsgBoxStyle.PictureCritical, "", "", "Drucken", "Docbox Archivierung", "Docbox Archivierung Hinweis")
          End If
        End If

      End If

    End If

  End Sub

  ''' <summary>
  ''' Archives through Docbox: an existing PDF is reused, otherwise one is rendered under the
  ''' regular PDF name without raising AusdruckErstellt. The result goes into ELOArchiviert, which
  ''' both archive systems share.
  ''' </summary>
  Public Sub VorschauDateiÜberDocBox_PDFArchivieren(CurrentDocboxProvider As Docbox.ArchivProvider)
    ' Docbox Archiviert bereits während der Dokumentenerstellung
    If Not DocboxArchivierung() Then Exit Sub

    If Not DatenProvider.PDFErstellt Then
      blnBeiELOArchivierung = True
      Me.ErstellePDF(Me.CreatePDFDateiname, False)
      DatenProvider.ELOArchiviert = DatenProvider.AusdruckInDocBoxArchivieren(CurrentDocboxProvider, DatenProvider.PDFDateiname)
      blnBeiELOArchivierung = False
    Else
      DatenProvider.ELOArchiviert = DatenProvider.AusdruckInDocBoxArchivieren(CurrentDocboxProvider, DatenProvider.PDFDateiname)

    End If

  End Sub

  ''' <summary>
  ''' ELO PDF route: reuses an existing PDF, or renders a temporary one, archives it, deletes it and
  ''' clears the stored PDF name.
  ''' </summary>
  Public Sub VorschauDateiÜberELO_PDFArchivieren(objELO As Elo.ELO)
    If Not ELOArchivierungVerfügbar() Then Exit Sub
    If Not DatenProvider.PDFErstellt Then
      blnBeiELOArchivierung = True
      Me.ErstellePDF(Me.CreateTMPPDFDateiname)
      DatenProvider.ELOArchiviert = DatenProvider.AusdruckInELOArchivieren(objELO, DatenProvider.PDFDateiname)
      blnBeiELOArchivierung = False

      File.Delete(DatenProvider.PDFDateiname)
      DatenProvider.PDFDateiname = ""
    Else
      DatenProvider.ELOArchiviert = DatenProvider.AusdruckInELOArchivieren(objELO, DatenProvider.PDFDateiname)
    End If
  End Sub

  ''' <summary>
  ''' Postbox route: with the print settings switched to ELO mode, copy 1 is printed once through
  ''' VorgangAnDruckerSenden, whose archiving step is skipped because blnBeiELOArchivierung is
  ''' already set, and AusdruckInELOArchivieren then collects it. ELO mode is switched off again
  ''' afterwards.
  ''' </summary>
  Public Sub VorschauDateiÜberELOPostboxArchivieren(objELO As Elo.ELO)
    Me.SchachteinstellungenFürAusdruck.Schachteinstellungen.ELOEinstellungen = True

    If Me.SchachteinstellungenFürAusdruck.FindSchachtInfo(1, 1) Then
      Me.DruckEingrenzungen = New clsDruckEingrenzungen(1, 1, 1, 1, 99999, False, False)
      Me.VorgangAnDruckerSenden(1, 1)
      DatenProvider.ELOArchiviert = DatenProvider.AusdruckInELOArchivieren(objELO)
    End If

    Me.SchachteinstellungenFürAusdruck.Schachteinstellungen.ELOEinstellungen = False

  End Sub

  ''' <summary>
  ''' Checks for ELO tray settings on this computer: form and template number are copied into the
  ''' print settings, ELO mode is switched on for loading and for FindSchachtInfo(1, 1), then
  ''' switched off again. The copied form and template numbers remain in the print settings.
  ''' </summary>
  Public Function ELOArchivierungVerfügbar() As Boolean
    Me.SchachteinstellungenFürAusdruck.Schachteinstellungen.FormNummer = Me.VorlageSchachtInfo.FormNummer
    Me.SchachteinstellungenFürAusdruck.Schachteinstellungen.VorlageNr = Me.VorlageSchachtInfo.VorlageNr
    Me.SchachteinstellungenFürAusdruck.Schachteinstellungen.ELOEinstellungen = True


    SchachteinstellungenFürAusdruck.ELOEinstellungenLaden(SqlConnect.GetSqlCon, My.Computer.Name)
    Dim blnRetu As Boolean
    blnRetu = Me.SchachteinstellungenFürAusdruck.FindSchachtInfo(1, 1)

    Me.SchachteinstellungenFürAusdruck.Schachteinstellungen.ELOEinstellungen = False

    Return blnRetu
  End Function


  Public Function EvrovanArchivierungVerfügbar() As Boolean
    Dim blnRetu As Boolean
    blnRetu = True

    Return blnRetu
  End Function

  ''' <summary>
  ''' Skips when already archived or an own-archiving run is in progress.
  ''' </summary>
  Public Sub CheckEvrovanArchivierung()
    If Not DatenProvider.EvrovanArchiviert AndAlso Not blnBeiEvrovanArchivierung Then StartEvrovanArchivierung()
  End Sub

  Public Sub StartEvrovanArchivierung()
    If EvrovanArchivierungVerfügbar() AndAlso Not DatenProvider.EvrovanArchiviert Then
      blnBeiEvrovanArchivierung = True
      VorschauDateiInEvrovanDokumenteArchivieren()
      blnBeiEvrovanArchivierung = False
    End If


  End Sub

  ''' <summary>
  ''' Own document archive: reuses an existing PDF or renders a temporary one and forgets its name
  ''' afterwards; subscribers of PDFInEvrovanDokumenteArchivieren store it. EvrovanArchiviert is set
  ''' afterwards whatever the subscribers did.
  ''' </summary>
  Public Sub VorschauDateiInEvrovanDokumenteArchivieren()
    If Not EvrovanArchivierungVerfügbar() Then Exit Sub
    If Not DatenProvider.PDFErstellt Then
      blnBeiEvrovanArchivierung = True
      Me.ErstellePDF(Me.CreateTMPPDFDateiname)
      PDFInEvrovanDokumenteArchivieren_Event(DatenProvider.PDFDateiname, DatenProvider)

      blnBeiEvrovanArchivierung = False

      DatenProvider.PDFDateiname = ""
    Else
      PDFInEvrovanDokumenteArchivieren_Event(DatenProvider.PDFDateiname, DatenProvider)

    End If

    DatenProvider.EvrovanArchiviert = True

  End Sub
  Private blnBeiELOArchivierung As Boolean = False
  Private blnBeiEvrovanArchivierung As Boolean = False

  ''' <summary>
  ''' When True, VorgangAnDruckerSenden skips archiving and PDF follow-up; ShowUnterschriftForm sets
  ''' it around its reprint.
  ''' </summary>
  Public Property ArchivierungAussetzen As Boolean = False

  ''' <summary>
  ''' Copy range Von..Bis: 2..4 prints copies 2, 3 and 4.
  ''' </summary>
  Public Sub VorschauDateiAnDrucker(VonExemplar As Integer, BisExemplar As Integer)
    Me.VorgangAnDruckerSenden((BisExemplar - VonExemplar + 1), VonExemplar)
  End Sub

  ''' <summary>
  ''' Storage handle kept by the single-file, page-ordered print path.
  ''' </summary>
  Private intPreviewHandle As IntPtr
  Private intDruck_PageToPrint As Integer

  ''' <summary>
  ''' Prints pages from List &amp; Label preview storage files. With ProgVars.DuplikatsVermerk and
  ''' more than one copy or a copy number above 1, each copy is rendered into its own file so the
  ''' template sees its own Exemplar value; otherwise one preview file is printed repeatedly.
  ''' Printer and tray come from the print settings per copy and page. Afterwards the provider is
  ''' marked as printed, archiving and PDF follow-up run unless suspended or already in progress,
  ''' and AusdruckErstellt is raised.
  ''' </summary>
  Public Sub VorgangAnDruckerSenden(AnzahlKopien As Integer, Exemplar As Integer)
    Dim objPrinterDlg As New clsPrinterAPI
    Dim strDateiname As String
    Dim intPageActPrintJob As Integer
    Dim intBehinderung As Integer
    Dim hwndLL As IntPtr
    Dim intMaxPages As Integer
    Dim X As clsBaseAusgabeErgebnis
    Dim objSchachtInfoAlt As clsBaseDruckerSchacht = SchachteinstellungenFürAusdruck

    ' Printing only the current page: LetzteGewählteSeite is 0-based, so index 2 prints page 3
    ' alone.
    If DruckEingrenzungen.AktuelleSeite AndAlso Not DatenProvider.PreviewNode Is Nothing Then
      DruckEingrenzungen.VonSeite = DatenProvider.PreviewNode.LetzteGewählteSeite + 1
      DruckEingrenzungen.BisSeite = DatenProvider.PreviewNode.LetzteGewählteSeite + 1
    End If

    objPrinterDlg.AktJobBezeichnung = DatenProvider.Ausgabebezeichnung
    Dim objVorschauTreeViewNode As clsVorschauTreeViewNode
    If ProgVars.DuplikatsVermerk AndAlso (AnzahlKopien > 1 OrElse Exemplar > 1) Then
      ' Mehrere Kopien mit Kopievermerk erzeugen.
      If Not DatenProvider.BeforePrinting Then
        ' When the provider's BeforePrinting returns False the preview is re-rendered for this
        ' copy, the viewer is repointed if it showed the old file, and the tree node takes the new
        ' name.
        If Not objPreview Is Nothing Then
          objVorschauTreeViewNode = DirectCast(objPreview.VorschauTree.Nodes.Find(DateinamePreviewDatei, True)(0), clsVorschauTreeViewNode)
          If objPreview.LLView.FileName = DateinamePreviewDatei Then
            DateinamePreviewDatei = ErstelleVorschauDateiFürAusdruck(Exemplar)

            objPreview.LLView.FileName = DateinamePreviewDatei
          Else
            DateinamePreviewDatei = ErstelleVorschauDateiFürAusdruck(Exemplar)
          End If

          If Not objVorschauTreeViewNode Is Nothing Then
            objVorschauTreeViewNode.Name = DateinamePreviewDatei
            objVorschauTreeViewNode.Vorschaudatei.Dateiname = DateinamePreviewDatei
          End If
        End If
      End If

      ' Page-ordered printing across per-copy files: each copy's file is opened first (copy 1
      ' reuses the existing preview file), then each page is printed for every copy before the
      ' next page, all in one document. Two pages and copies 1-2 print p1/c1, p1/c2, p2/c1, p2/c2.
      If DruckEingrenzungen.SortierungNachExemplar Then
        Dim objVB6Collection As New Collection

        For i As Integer = Exemplar To Exemplar + AnzahlKopien - 1
          Dim strActFileName As String
          If i = 1 AndAlso UtilSystem.FileExist(DateinamePreviewDatei) Then
            strActFileName = DateinamePreviewDatei
          Else
            strActFileName = ErstelleVorschauDateiFürAusdruck(i)
          End If
          hwndLL = LlCore.LlStgsysStorageOpen(strActFileName, "", True, False)

          ' The longest copy defines the page range; shorter copies skip the pages they lack
          ' below.
          intMaxPages = LlCore.LlStgsysGetPageCount(hwndLL)
          If intMaxPages > intPageActPrintJob Then intPageActPrintJob = intMaxPages

          objVB6Collection.Add(New clsBaseAusgabeErgebnis(i, i, strActFileName, (i > 1), intMaxPages, CType(hwndLL, Integer)), Nothing, Nothing, Nothing)


        Next

        ' Rendering reset the print settings, so the saved ones are restored before printer and
        ' tray are looked up.
        If Not objSchachtInfoAlt Is Nothing Then SchachteinstellungenFürAusdruck = objSchachtInfoAlt

        If DruckEingrenzungen.LetzteSeiteZuerst Then

          ' Reverse order from min(page count, BisSeite) down to max(1, VonSeite): 5 pages with
          ' range 2..99999 prints 5, 4, 3, 2.
          For p As Integer = Math.Min(intPageActPrintJob, DruckEingrenzungen.BisSeite) To Math.Max(1, DruckEingrenzungen.VonSeite) Step -1

            X = objVB6Collection.Item(1)
            ' The page option is read from the first copy's file and applied to every copy of that
            ' page.
            intBehinderung = LlCore.LlStgsysGetPageOptionValue(CType(X.LLStgHandle, IntPtr), p, CType(2, ListLabel25.LlStgsysOption))


            For z As Integer = Exemplar To Exemplar + AnzahlKopien - 1
              X = objVB6Collection.Item(z - (Exemplar) + 1)


              If X.AnzahlSeiten >= p Then
                objPrinterDlg.CheckPrinterSettingsAPI(SchachteinstellungenFürAusdruck, SchachteinstellungenFürAusdruck.GetDrucker(X.VonExemplar, p), CType(Me.SchachteinstellungenFürAusdruck.SchachtNr(X.VonExemplar, p), Short), CType(intBehinderung, Short))
                objPrinterDlg.PrintToLL(X.LLStgHandle, p)
              End If
            Next
          Next
        Else

          For p As Integer = Math.Max(1, DruckEingrenzungen.VonSeite) To Math.Min(intPageActPrintJob, DruckEingrenzungen.BisSeite)

            X = objVB6Collection.Item(1)
            intBehinderung = LlCore.LlStgsysGetPageOptionValue(CType(X.LLStgHandle, IntPtr), p, CType(2, ListLabel25.LlStgsysOption))


            For z As Integer = Exemplar To Exemplar + AnzahlKopien - 1
              X = objVB6Collection.Item(z - (Exemplar) + 1)

              If X.AnzahlSeiten >= p Then
                objPrinterDlg.CheckPrinterSettingsAPI(SchachteinstellungenFürAusdruck, SchachteinstellungenFürAusdruck.GetDrucker(X.VonExemplar, p), CType(Me.SchachteinstellungenFürAusdruck.SchachtNr(X.VonExemplar, p), Short), CType(intBehinderung, Short))
                objPrinterDlg.PrintToLL(X.LLStgHandle, p)
              End If
            Next
          Next
        End If


        ' One EndDoc closes the single job holding all copies.
        objPrinterDlg.EndDoc()


        ' Storage handles are closed and cleared.
        For intIndex As Integer = 1 To objVB6Collection.Count
          X = objVB6Collection.Item(intIndex)
          LlCore.LlStgsysStorageClose(CType(X.LLStgHandle, IntPtr))
          X.LLStgHandle = 0
        Next

        objVB6Collection = Nothing
      Else
        ' Copy-ordered printing: each copy prints all its pages as its own job. Copy 1 with an
        ' existing preview file goes through a nested VorgangAnDruckerSenden(1, 1), which takes
        ' the single-file path and also runs its own archiving step and AusdruckErstellt.
        For Exemplar1 As Integer = Exemplar To Exemplar + AnzahlKopien - 1
          If Exemplar1 = 1 AndAlso UtilSystem.FileExist(DateinamePreviewDatei) Then
            VorgangAnDruckerSenden(1, 1)
          Else
            ' Tray settings are saved around the render, which resets them.
            Dim objSchachtInfo1 As clsBaseDruckerSchacht = SchachteinstellungenFürAusdruck
            strDateiname = ErstelleVorschauDateiFürAusdruck(Exemplar1)
            SchachteinstellungenFürAusdruck = objSchachtInfo1

            hwndLL = LlCore.LlStgsysStorageOpen(strDateiname, "", True, False)


            intPageActPrintJob = LlCore.LlStgsysGetPageCount(hwndLL)
            If DruckEingrenzungen.LetzteSeiteZuerst Then

              For intPage As Integer = Math.Min(intPageActPrintJob, DruckEingrenzungen.BisSeite) To Math.Max(1, DruckEingrenzungen.VonSeite) Step -1
                objPrinterDlg.CheckPrinterSettingsAPI(SchachteinstellungenFürAusdruck, SchachteinstellungenFürAusdruck.GetDrucker(Exemplar1, intPage), CType(Me.SchachteinstellungenFürAusdruck.SchachtNr(Exemplar1, intPage), Short), CType(LlCore.LlStgsysGetPageOptionValue(hwndLL, intPage, CType(2, ListLabel25.LlStgsysOption)), Short))
                objPrinterDlg.PrintToLL(CType(hwndLL, Integer), intPage)

              Next
            Else
              For intPage As Integer = Math.Max(1, DruckEingrenzungen.VonSeite) To Math.Min(intPageActPrintJob, DruckEingrenzungen.BisSeite)
                objPrinterDlg.CheckPrinterSettingsAPI(SchachteinstellungenFürAusdruck, SchachteinstellungenFürAusdruck.GetDrucker(Exemplar1, intPage), CType(Me.SchachteinstellungenFürAusdruck.SchachtNr(Exemplar1, intPage), Short), CType(LlCore.LlStgsysGetPageOptionValue(hwndLL, intPage, CType(2, ListLabel25.LlStgsysOption)), Short))
                objPrinterDlg.PrintToLL(CType(hwndLL, Integer), intPage)

              Next
            End If
            objPrinterDlg.EndDoc()
            LlCore.LlStgsysStorageClose(hwndLL)
          End If
        Next
      End If
    Else
      ' Single-file path: re-render on a False BeforePrinting as above; here a failure is only
      ' logged.
      If Not DatenProvider.BeforePrinting Then
        If Not objPreview Is Nothing Then
          Try
            objVorschauTreeViewNode = DirectCast(objPreview.VorschauTree.Nodes.Find(DateinamePreviewDatei, True)(0), clsVorschauTreeViewNode)
            If objPreview.LLView.FileName = DateinamePreviewDatei Then
              DateinamePreviewDatei = ErstelleVorschauDateiFürAusdruck(Exemplar)
              objPreview.LLView.FileName = DateinamePreviewDatei
            Else
              DateinamePreviewDatei = ErstelleVorschauDateiFürAusdruck(Exemplar)
            End If

            If Not objVorschauTreeViewNode Is Nothing Then
              objVorschauTreeViewNode.Name = DateinamePreviewDatei
              objVorschauTreeViewNode.Vorschaudatei.Dateiname = DateinamePreviewDatei
            End If
          Catch ex As Exception
            ProgVars.PrintDebug("VorgangAnDruckerSenden - BeforePrinting=False => Neue Vorschaudatei muss erstellt werden", ex)
          End Try
        End If
      End If


      ' A missing preview file is rendered first and the saved print settings restored.
      If UtilSystem.FileExist(DateinamePreviewDatei) = False Then
        ErstelleVorschauDateiFürPreview()
        If Not objSchachtInfoAlt Is Nothing Then SchachteinstellungenFürAusdruck = objSchachtInfoAlt
      End If
      ' Page-ordered printing of one file: every copy of a page is printed before the next page,
      ' all in one job.
      If DruckEingrenzungen IsNot Nothing AndAlso DruckEingrenzungen.SortierungNachExemplar AndAlso AnzahlKopien > 1 Then
        hwndLL = LlCore.LlStgsysStorageOpen(DateinamePreviewDatei, "", True, False)

        intPreviewHandle = hwndLL

        intPageActPrintJob = LlCore.LlStgsysGetPageCount(hwndLL)

        If DruckEingrenzungen.LetzteSeiteZuerst Then
          For intPage As Integer = Math.Min(intPageActPrintJob, DruckEingrenzungen.BisSeite) To Math.Max(1, DruckEingrenzungen.VonSeite) Step -1
            intBehinderung = LlCore.LlStgsysGetPageOptionValue(hwndLL, intPage, CType(2, ListLabel25.LlStgsysOption))
            For Exemplar1 As Integer = Exemplar To (Exemplar + AnzahlKopien - 1)
              objPrinterDlg.CheckPrinterSettingsAPI(SchachteinstellungenFürAusdruck, SchachteinstellungenFürAusdruck.GetDrucker(Exemplar1, intPage), CType(Me.SchachteinstellungenFürAusdruck.SchachtNr(Exemplar1, intPage), Short), CType(intBehinderung, Short))
              objPrinterDlg.PrintToLL(CType(hwndLL, Integer), intPage)
            Next

          Next
        Else
          For intPage As Integer = Math.Max(1, DruckEingrenzungen.VonSeite) To Math.Min(intPageActPrintJob, DruckEingrenzungen.BisSeite)
            intBehinderung = LlCore.LlStgsysGetPageOptionValue(hwndLL, intPage, CType(2, ListLabel25.LlStgsysOption))
            For Exemplar1 As Integer = Exemplar To (Exemplar + AnzahlKopien - 1)
              objPrinterDlg.CheckPrinterSettingsAPI(SchachteinstellungenFürAusdruck, SchachteinstellungenFürAusdruck.GetDrucker(Exemplar1, intPage), CType(Me.SchachteinstellungenFürAusdruck.SchachtNr(Exemplar1, intPage), Short), CType(intBehinderung, Short))
              objPrinterDlg.PrintToLL(CType(hwndLL, Integer), intPage)
            Next

          Next
        End If

        objPrinterDlg.EndDoc()

        LlCore.LlStgsysStorageClose(hwndLL)

      Else
        '''' Begin Sortierung nach Kopie um Kopievermerk sicherstellen

        hwndLL = LlCore.LlStgsysStorageOpen(DateinamePreviewDatei, "", True, False)
        ' Copy-ordered printing of one file: all pages per copy, each copy closed as its own job
        ' with EndDoc.
        intPageActPrintJob = LlCore.LlStgsysGetPageCount(hwndLL)
        If DruckEingrenzungen IsNot Nothing AndAlso DruckEingrenzungen.LetzteSeiteZuerst Then
          For Exemplar1 As Integer = Exemplar To (Exemplar + AnzahlKopien - 1)
            For intPage As Integer = Math.Min(intPageActPrintJob, DruckEingrenzungen.BisSeite) To Math.Max(1, DruckEingrenzungen.VonSeite) Step -1
              intBehinderung = LlCore.LlStgsysGetPageOptionValue(hwndLL, intPage, CType(2, ListLabel25.LlStgsysOption))
              objPrinterDlg.CheckPrinterSettingsAPI(SchachteinstellungenFürAusdruck, SchachteinstellungenFürAusdruck.GetDrucker(Exemplar1, intPage), CType(Me.SchachteinstellungenFürAusdruck.SchachtNr(Exemplar1, intPage), Short), CType(intBehinderung, Short))
              objPrinterDlg.PrintToLL(CType(hwndLL, Integer), intPage)

            Next
            objPrinterDlg.EndDoc()
          Next
        Else
          For Exemplar1 As Integer = Exemplar To (Exemplar + AnzahlKopien - 1)
            For intPage As Integer = Math.Max(1, DruckEingrenzungen.VonSeite) To Math.Min(intPageActPrintJob, DruckEingrenzungen.BisSeite)
              intBehinderung = LlCore.LlStgsysGetPageOptionValue(hwndLL, intPage, CType(2, ListLabel25.LlStgsysOption))
              objPrinterDlg.CheckPrinterSettingsAPI(SchachteinstellungenFürAusdruck, SchachteinstellungenFürAusdruck.GetDrucker(Exemplar1, intPage), CType(Me.SchachteinstellungenFürAusdruck.SchachtNr(Exemplar1, intPage), Short), CType(intBehinderung, Short))
              objPrinterDlg.PrintToLL(CType(hwndLL, Integer), intPage)
            Next
            objPrinterDlg.EndDoc()
          Next
        End If

      End If

      LlCore.LlStgsysStorageClose(hwndLL)
    End If
    If Not objInfoForm Is Nothing Then objInfoForm.Visible = False

    ' The document is marked as printed before archiving, which may print again.
    DatenProvider.VorgangGedruckt = True
    ' Skipped while archiving is suspended or when this print is itself part of an archiving run.
    If Not ArchivierungAussetzen AndAlso Not blnBeiELOArchivierung AndAlso Not blnBeiEvrovanArchivierung Then
      ' im Postboxmodus muss erst die Archivierung durchgeführt werden
      ' da der Postboxeinzug die Datei nach Einzug löscht. Damit die Prüfung ob
      ' Sie bereits angelegt wurde funktioniert.
      If Not DatenProvider.ELOArchiviert AndAlso Not VorlageSchachtInfo.Schachteinstellungen.ELOEinstellungen Then Me.CheckELOArchivierung()

      ' PDF follow-up after printing when the template asks for it and no PDF exists yet. With
      ' MitNachfrage the folder is created and a save dialog offers the derived name; cancelling
      ' leaves no PDF. PDFErstellt is set either way, so the follow-up is not offered again for
      ' this provider.
      If Not DatenProvider.PDFErstellt AndAlso CInt(VorlageSchachtInfo.PDFWeiterverarbeitung) <> 0 Then

        Dim strDateinamePDF As String

        strDateinamePDF = CreatePDFDateiname()

        If VorlageSchachtInfo.PDFWeiterverarbeitung = clsBaseDruckerSchacht.TypPDFErzeugungNachDruck.MitNachfrage Then

          If strDateinamePDF <> "" Then
            Try
              If Not Directory.Exists(Quatero.Basis.IxmeTo.UtilDienst.GetPathName(strDateinamePDF)) Then MkDir(Quatero.Basis.IxmeTo.UtilDienst.GetPathName(strDateinamePDF))
            Catch ex As Exception
              MsgBox(ex.Message)
            End Try
          End If

          Dim dlgSave As SaveFileDialog
          dlgSave = New SaveFileDialog With {.Title = "PDF Dateiname", .FileName = Quatero.Basis.IxmeTo.UtilDienst.GetFileName(strDateinamePDF), .Filter = "Adobe PDF Format|*.PDF", .InitialDirectory = Quatero.Basis.IxmeTo.UtilDienst.GetPathName(strDateinamePDF)}
          If dlgSave.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            strDateinamePDF = dlgSave.FileName

          Else
            strDateinamePDF = ""
          End If
        End If

        DatenProvider.PDFErstellt = True
        If strDateinamePDF <> "" Then
          Try
            If Not Directory.Exists(Quatero.Basis.IxmeTo.UtilDienst.GetPathName(strDateinamePDF)) Then MkDir(Quatero.Basis.IxmeTo.UtilDienst.GetPathName(strDateinamePDF))
            Me.ErstellePDF(strDateinamePDF, False)
          Catch ex As Exception
            MsgBox(ex.Message)
          End Try
        End If

      End If

      ' Own document archiving runs whenever the template has PDF follow-up configured.
      If CInt(VorlageSchachtInfo.PDFWeiterverarbeitung) <> 0 AndAlso Not DatenProvider.EvrovanArchiviert Then Me.CheckEvrovanArchivierung()


    End If
    If Not objInfoForm Is Nothing Then objInfoForm.Visible = False

    ' Raised on every call, including prints made during archiving.
    RaiseEvent AusdruckErstellt(Me.DatenProvider)
  End Sub

  Public Sub VorschauDateiÜberLLAusgeben(VonExemplar As Integer, BisExemplar As Integer)


  End Sub

  ''' <summary>
  ''' Designer help texts come from the provider; without one the text stays empty.
  ''' </summary>
  Friend Sub LLVariableHilfe(ByVal sender As Object, ByVal e As ListLabel25.VariableHelpTextEventArgs) Handles objLL.VariableHelpText

    If Not DatenProvider Is Nothing Then
      e.HelpText = Me.DatenProvider.VariableHilfeText(e.Name)
    Else
      e.HelpText = ""
    End If

  End Sub

  ''' <summary>
  ''' Captures the values currently entered in the preview's form elements: a short-lived engine
  ''' bound to the preview viewer, with quiet XML export, saves the viewer into the node provider's
  ''' LLFormularElementeWertedatei, and the node's receiver reads that file back into its provider.
  ''' ShowUnterschriftForm calls this before the signature dialog.
  ''' </summary>
  Public Sub EingabeParameterSpeichern(objN As clsVorschauTreeViewNode)


    ProgVars.AddDebug(TypDebugMeldungsArt.Info, ">>EingabeParameterSpeichern")

    StartLL()
    objLL.PreviewControl = Me.PreviewForm.LLView

    objLL.Core.LlXSetParameter(LlExtensionType.Export, "XML", "Export.Quiet", "1")
    objLL.Core.LlXSetParameter(LlExtensionType.Export, "", "Export.ShowResult", "0")

    With objLL
      .ProjectParameters(CType(22, LlProjectParameter)).Value = "XML"
      .ProjectParameters(CType(24, LlProjectParameter)).Value = "0"
      .ProjectParameters(CType(25, LlProjectParameter)).Value = "1"
      .ProjectParameters(CType(23, LlProjectParameter)).Value = objN.DruckDatenEmpfänger.DatenProvider.LLFormularElementeWertedatei

    End With
    Me.PreviewForm.LLView.SaveAsFileName = objN.DruckDatenEmpfänger.DatenProvider.LLFormularElementeWertedatei
    Me.PreviewForm.LLView.SaveAs()

    objN.DruckDatenEmpfänger.DatenProvider.LL = Nothing
    EndLL()

    objN.DruckDatenEmpfänger.LLXMLDateiAlsVariablenAnDatenprovider(objN.DruckDatenEmpfänger.DatenProvider)

    ProgVars.AddDebug(TypDebugMeldungsArt.Info, "EingabeParameterSpeichern>>")

  End Sub

  ''' <summary>
  ''' Creates a German-language engine with the licensing info, case-insensitive variables and this
  ''' receiver's standard options; preview temp files go to ProgVars.LokalerPfad and printer
  ''' defaults to its FORMULAR subfolder, which StartLL2 creates.
  ''' </summary>
  Public Function GetListLabelObject() As ListLabel25.ListLabel
    Dim X As New ListLabel25.ListLabel(LlLanguage.German)


    X.LicensingInfo = "LICENSING_INFO_PLACEHOLDER"

    X.VarsCaseSensitive = False

    X.AutoMasterMode = CType(1, LlAutoMasterMode)
    X.AutoShowSelectFile = False
    X.AutoDesignerPreview = False

    X.NoParameterCheck = True
    X.IncrementalPreview = True
    X.IncludeFontDescent = False
    X.Core.LlSetOption(CType(77, LlOption), 1)


    X.ConvertCRLF = True
    X.DelayTableHeader = True
    X.Unit = CType(0, LlUnits)

    X.Core.LlSetOption(CType(11, LlOption), 1)
    X.Core.LlSetOption(CType(51, LlOption), 0)
    X.Language = LlLanguage.German
    X.DialogMode = CType(13, LlDialogMode)

    X.Core.LlSetOption(CType(99, LlOption), 2)

    X.Core.LlPreviewSetTempPath(ProgVars.LokalerPfad)
    X.Core.LlSetPrinterDefaultsDir(ProgVars.LokalerPfad & "FORMULAR\")

    Return X


  End Function

  ''' <summary>
  ''' Opens or re-enters the engine. Only when none is open does it reset the output options (mode
  ''' MinAusgabeModus and reloaded tray settings, replacing SchachteinstellungenFürAusdruck), create
  ''' the engine on the cover sheet or the regular template, and collect the identifiers the
  ''' template uses; VorlageSchachtInfo must already be loaded because its numbers are reused. Every
  ''' call, nested or not, clears fields and variables, refreshes the cached collections and raises
  ''' the open count.
  ''' </summary>
  Public Sub StartLL2(ShowCombitPrinterOptions As Boolean)

    ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, ">>StartLL")

    If IsNothing(objLL) OrElse Not intOpenCount > 0 Then
      Me.SetAusgabeOptionen(evrovanDruckAusgabeModus.MinAusgabeModus, Me.VorlageSchachtInfo.FormNummer, Me.VorlageSchachtInfo.VorlageNr)

      objLL = GetListLabelObject()

      objLL.AutoShowPrintOptions = ShowCombitPrinterOptions

      If DatenProvider IsNot Nothing AndAlso DatenProvider.UseDeckblattDatei Then
        objLL.AutoProjectFile = ProgVars.GetDateinameAllgemein(Me.VorlageSchachtInfo.DeckblattDatei)
      Else
        objLL.AutoProjectFile = ProgVars.GetDateinameAllgemein(Me.VorlageSchachtInfo.FormatDatei)
      End If

      ' Errors while reading identifiers are ignored; collections left empty make VariableUsed and
      ' FieldUsed treat every name as used, and duplicate identifiers fail on the keyed Add and
      ' are skipped the same way.
      On Error Resume Next

      Dim objVars As List(Of String)

      ' The first query (type 1) fills objUsedVars, the query without a type fills objUsedFields.
      objVars = objLL.Core.LlGetUsedIdentifiers(objLL.AutoProjectFile, CType(1, LlIdentifierType))
      objUsedVars = New Collection
      objUsedFields = New Collection

      For Each strObj As String In objVars
        objUsedVars.Add(strObj, strObj)
      Next

      objVars = objLL.Core.LlGetUsedIdentifiers(objLL.AutoProjectFile)

      For Each strObj As String In objVars
        objUsedFields.Add(strObj, strObj)
      Next


      On Error GoTo 0


      On Error Resume Next

      If Not IO.Directory.Exists(ProgVars.LokalerPfad & "FORMULAR\") Then
        IO.Directory.CreateDirectory(ProgVars.LokalerPfad & "FORMULAR\")

      End If

      On Error GoTo 0

      ' Option string 46 starts out as the preview file name; ErstelleVorschauDatei overrides it
      ' with its target.
      objLL.Core.LlSetOptionString(CType(46, LlOptionString), DateinamePreviewDatei)

    End If

    objLL.Fields.Clear()
    objLL.Variables.Clear()

    objFields = objLL.Fields
    objVars = objLL.Variables


    intOpenCount += 1
    ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "StartLL>> OpenCount=" & CStr(intOpenCount))

  End Sub

  Public Sub StartLL()
    StartLL2(False)
  End Sub

  ''' <summary>
  ''' When True, SetField writes every field; when False only fields whose exact name is in the
  ''' template's identifier list. It starts True, and OpenDesign leaves it False when it finishes.
  ''' </summary>
  Public Property KeineFeldPrüfung As Boolean = True

  ''' <summary>
  ''' Disposes the engine only when the outermost bracket closes: count 2 becomes 1 with the engine
  ''' kept, count 1 disposes and becomes 0. If Dispose throws, the count is forced to 1 so the
  ''' decrement still ends at 0.
  ''' </summary>
  Public Sub EndLL()
    ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, ">>EndLL")
    Try
      If intOpenCount = 1 Then
        objLL.Dispose()
        objLL = Nothing
      End If

    Catch ex As Exception
      ProgVars.PrintDebug("EndLL", ex)
      intOpenCount = 1
    Finally
      intOpenCount -= 1
    End Try

    ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "Open Count=" & CStr(Me.intOpenCount) & "  EndLL>>")

  End Sub

  Private objUsedVars As Collection


  ''' <summary>
  ''' Prefix test against the template's variables: with used variable Kunde.Name, asking for Kunde
  ''' returns True and Kunde.Name.X returns False. Option Compare Text makes InStr ignore case.
  ''' Without collected identifiers every name counts as used.
  ''' </summary>
  Public Overrides Function VariableUsed(Name As String) As Boolean
    If Not objUsedVars Is Nothing AndAlso objUsedVars.Count > 0 Then
      ' Es wurden ausdrücklich verwendete Variable/Felder übertragen.
      Dim myO As String
      For Each myO In objUsedVars
        If InStr(myO, Name) = 1 Then Return True
      Next
      Return False
    Else
      Return True
    End If
  End Function

  Private objUsedFields As Collection


  ''' <summary>
  ''' Same prefix test for fields.
  ''' </summary>
  Public Overrides Function FieldUsed(FieldName As String) As Boolean
    If Not objUsedFields Is Nothing AndAlso objUsedFields.Count > 0 Then
      ' Es wurden ausdrücklich verwendete Variable/Felder übertragen.
      Dim myO As String
      For Each myO In objUsedFields
        If InStr(myO, FieldName) = 1 Then Return True
      Next
      Return False
    Else
      Return True
    End If
  End Function

  ''' <summary>
  ''' Label outputs store fields as variables under this prefix: field Menge becomes variable
  ''' Details.Menge.
  ''' </summary>
  Private Const DetailsPrefix As String = "Details."

  ''' <summary>
  ''' Labels: written as a Details.&lt;name&gt; variable. Lists: written as a field when the filter
  ''' is off or the exact name is used by the template; updated if present, added otherwise, and
  ''' added again when the first attempt throws.
  ''' </summary>
  Public Overrides Sub SetField(Fieldname As String, Wert As Date)
    If Me.blnAusgabeAlsLabel Then
      Try
        If objVars.Contains(DetailsPrefix & Fieldname) Then
          objVars(DetailsPrefix & Fieldname) = Wert
        Else
          objVars.Add(DetailsPrefix & Fieldname, Wert)
        End If

      Catch ex As Exception
        objVars.Add(DetailsPrefix & Fieldname, Wert)
      End Try
    Else
      If KeineFeldPrüfung OrElse objUsedFields.Contains(Fieldname) Then
        Try

          If objFields.Contains(Fieldname) Then
            objFields(Fieldname) = Wert
          Else
            objFields.Add(Fieldname, Wert)
          End If
        Catch ex As Exception
          objFields.Add(Fieldname, Wert)
        End Try
      End If
    End If
  End Sub

  ''' <summary>
  ''' Unlike the other overloads, errors in the label branch are not caught, and in the list branch
  ''' they are swallowed without a second Add.
  ''' </summary>
  Public Overrides Sub SetField(Fieldname As String, Wert As Double)
    If Me.blnAusgabeAlsLabel Then
      If objVars.Contains(DetailsPrefix & Fieldname) Then
        objVars(DetailsPrefix & Fieldname) = Wert
      Else
        objVars.Add(DetailsPrefix & Fieldname, Wert)
      End If

    Else
      If KeineFeldPrüfung OrElse objUsedFields.Contains(Fieldname) Then

        Try
          If objFields.Contains(Fieldname) Then
            objFields(Fieldname) = Wert
          Else
            objFields.Add(Fieldname, Wert)
          End If
        Catch ex As Exception
        End Try
      End If
    End If
  End Sub

  Public Overrides Sub SetField(Fieldname As String, Wert As Integer)
    If Me.blnAusgabeAlsLabel Then
      Try
        If objVars.Contains(DetailsPrefix & Fieldname) Then
          objVars(DetailsPrefix & Fieldname) = Wert
        Else
          objVars.Add(DetailsPrefix & Fieldname, Wert)
        End If
      Catch ex As Exception
        objVars.Add(DetailsPrefix & Fieldname, Wert)
      End Try
    Else

      If KeineFeldPrüfung OrElse objUsedFields.Contains(Fieldname) Then
        Try

          If objFields.Contains(Fieldname) Then
            objFields(Fieldname) = Wert
          Else
            objFields.Add(Fieldname, Wert)
          End If
        Catch ex As Exception
          objFields.Add(Fieldname, Wert)
        End Try
      End If
    End If
  End Sub

  ''' <summary>
  ''' A string for an existing field is also defined directly on the engine core with the
  ''' NZ-converted value, in addition to the collection update.
  ''' </summary>
  Public Overrides Sub SetField(Fieldname As String, Wert As String)
    If Me.blnAusgabeAlsLabel Then
      Try
        objVars(DetailsPrefix & Fieldname) = Wert
      Catch ex As Exception
        objVars.Add(DetailsPrefix & Fieldname, Wert)
      End Try
    Else

      If KeineFeldPrüfung OrElse objUsedFields.Contains(Fieldname) Then
        Try

          If objFields.Contains(Fieldname) Then
            objLL.Core.LlDefineFieldExt(Fieldname, Quatero.Basis.Datentypen.UtilString.NZ(Wert), LlFieldType.Text)
            objFields(Fieldname) = Wert
          Else
            objFields.Add(Fieldname, Wert)
          End If
        Catch ex As Exception
        End Try
      End If
    End If
  End Sub

  Public Overrides Sub SetField(Fieldname As String, Wert As Boolean)
    If Me.blnAusgabeAlsLabel Then
      Try
        objVars(DetailsPrefix & Fieldname) = Wert
      Catch ex As Exception
        objVars.Add(DetailsPrefix & Fieldname, Wert)
      End Try
    Else

      If KeineFeldPrüfung OrElse objUsedFields.Contains(Fieldname) Then
        Try

          If objFields.Contains(Fieldname) Then
            objFields(Fieldname) = Wert
          Else
            objFields.Add(Fieldname, Wert)
          End If
        Catch ex As Exception
          objFields.Add(Fieldname, Wert)
        End Try
      End If
    End If
  End Sub

  ''' <summary>
  ''' Images: set through the indexer, with Add as fallback when that throws.
  ''' </summary>
  Public Overrides Sub SetField(Fieldname As String, Wert As Image)
    If Me.blnAusgabeAlsLabel Then
      Try
        objVars(DetailsPrefix & Fieldname) = Wert
      Catch ex As Exception
        objVars.Add(DetailsPrefix & Fieldname, Wert)
      End Try
    Else
      If KeineFeldPrüfung OrElse objUsedFields.Contains(Fieldname) Then
        Try
          objFields(Fieldname) = Wert
        Catch ex As Exception
          objFields.Add(Fieldname, Wert)
        End Try
      End If
    End If
  End Sub


  ''' <summary>
  ''' Variables are added or updated by name with errors swallowed; the placeholder and selection
  ''' flags are not evaluated by this receiver.
  ''' </summary>
  Public Overrides Sub SetVariable(VariablenName As String, Wert As Date, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Try
      If objVars.Contains(VariablenName) Then
        objVars(VariablenName) = Wert
      Else
        objVars.Add(VariablenName, Wert)
      End If
    Catch ex As Exception
    End Try
  End Sub

  Public Overrides Sub SetVariable(VariablenName As String, Wert As Double, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Try
      If objVars.Contains(VariablenName) Then
        objVars(VariablenName) = Wert
      Else
        objVars.Add(VariablenName, Wert)
      End If
    Catch ex As Exception
    End Try
  End Sub

  Public Overrides Sub SetVariable(VariablenName As String, Wert As Integer, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Try
      If objVars.Contains(VariablenName) Then
        objVars(VariablenName) = Wert
      Else
        objVars.Add(VariablenName, Wert)
      End If
    Catch ex As Exception
    End Try
  End Sub
  Public Overrides Sub SetVariable(VariablenName As String, Wert As String, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Try
      If objVars.Contains(VariablenName) Then
        objVars(VariablenName) = Wert
      Else
        objVars.Add(VariablenName, Wert)
      End If
    Catch ex As Exception
    End Try
  End Sub

  Public Overrides Sub SetVariable(VariablenName As String, Wert As Boolean, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Try
      If objVars.Contains(VariablenName) Then
        objVars(VariablenName) = Wert
      Else
        objVars.Add(VariablenName, Wert)
      End If
    Catch ex As Exception
    End Try
  End Sub

  Public Overrides Sub SetVariable(VariablenName As String, Wert As Image, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Try
      If objVars.Contains(VariablenName) Then
        objVars(VariablenName) = Wert
      Else
        objVars.Add(VariablenName, Wert)
      End If
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Same add-or-update for the overloads with the display flag, which is ignored here as well.
  ''' </summary>
  Public Overrides Sub SetVariable(VariablenName As String, Wert As Date, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Try
      If objVars.Contains(VariablenName) Then
        objVars(VariablenName) = Wert
      Else
        objVars.Add(VariablenName, Wert)
      End If
    Catch ex As Exception
    End Try
  End Sub

  Public Overrides Sub SetVariable(VariablenName As String, Wert As Double, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Try
      If objVars.Contains(VariablenName) Then
        objVars(VariablenName) = Wert
      Else
        objVars.Add(VariablenName, Wert)
      End If
    Catch ex As Exception
    End Try
  End Sub

  Public Overrides Sub SetVariable(VariablenName As String, Wert As Integer, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Try
      If objVars.Contains(VariablenName) Then
        objVars(VariablenName) = Wert
      Else
        objVars.Add(VariablenName, Wert)
      End If
    Catch ex As Exception
    End Try
  End Sub

  Public Overrides Sub SetVariable(VariablenName As String, Wert As String, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Try
      If objVars.Contains(VariablenName) Then
        objVars(VariablenName) = Wert
      Else
        objVars.Add(VariablenName, Wert)
      End If
    Catch ex As Exception
    End Try
  End Sub

  Public Overrides Sub SetVariable(VariablenName As String, Wert As Boolean, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Try
      If objVars.Contains(VariablenName) Then
        objVars(VariablenName) = Wert
      Else
        objVars.Add(VariablenName, Wert)
      End If
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Image variables with the display flag are only added; for an existing name the Add fails
  ''' silently and the old value stays.
  ''' </summary>
  Public Overrides Sub SetVariable(VariablenName As String, Wert As Image, PlatzhalterFürText As String, InListUndLabelAnzeigen As Boolean, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean)
    Try
      objVars.Add(VariablenName, Wert)
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Only adds; the default input and closing text are not used here, and an existing name keeps
  ''' its value.
  ''' </summary>
  Public Overrides Sub SetVariableMitEingabe(VariablenName As String, Wert As String, PlatzhalterFürText As String, PlatzhalterWählbar As Boolean, PlatzhalterFürDateiname As Boolean, DefaultEingabeWert As String, PlatzhalterAbschluß As String)
    Try
      objVars.Add(VariablenName, Wert)
    Catch ex As Exception
    End Try
  End Sub


  ''' <summary>
  ''' Setting the provider also links it back through AktDatenEmpfänger; for Nothing the back-link
  ''' fails silently, so clearing the provider is allowed.
  ''' </summary>
  Public Property DatenProvider As clsBaseLLDatenProvider
    Get
      Return objDatenProvider
    End Get
    Set(ByVal value As clsBaseLLDatenProvider)
      objDatenProvider = value
      Try
        value.AktDatenEmpfänger = Me
      Catch ex As Exception
      End Try

    End Set
  End Property

  Public Property VorschauTreeViewNode() As clsVorschauTreeViewNode
    Get
      Return objVorschauTreeViewNode
    End Get
    Set(ByVal value As clsVorschauTreeViewNode)
      objVorschauTreeViewNode = value

    End Set
  End Property

  Public Property VorschauParentTreeViewNode() As clsVorschauTreeViewNode
    Get
      Return objVorschauParentTreeViewNode
    End Get
    Set(ByVal value As clsVorschauTreeViewNode)
      objVorschauParentTreeViewNode = value
    End Set
  End Property

  ''' <summary>
  ''' Signature capture: the form comes from the provider or falls back to the receiver's, and it
  ''' must implement IUnterschriftErfassung. Before the modal dialog the current form entries are
  ''' saved and the signature image target name is set; afterwards the image file and signer name go
  ''' into the provider, the preview node is refreshed, and an optional reprint and PDF follow.
  ''' </summary>
  Public Sub ShowUnterschriftForm()
    Dim objForm As Form

    objForm = DatenProvider.UnterschriftForm

    If objForm Is Nothing Then objForm = Me.UnterschriftForm

    If Not objForm Is Nothing Then


      Dim objUnterschriftErfassung As IUnterschriftErfassung
      objUnterschriftErfassung = TryCast(DatenProvider.UnterschriftForm, IUnterschriftErfassung)
      If objUnterschriftErfassung Is Nothing Then objUnterschriftErfassung = TryCast(Me.UnterschriftForm, IUnterschriftErfassung)

      If objUnterschriftErfassung Is Nothing Then
        MsgBox("Es wurde kein Formular zur Unterschrifterfassung festgelegt Interface:'quatero.Druckengine.Interfaces.IUnterschriftErfassung'")
      Else
        Dim projektRegieAuftragDP As clsBaseProjektRegieDatenProvider = TryCast(DatenProvider, clsBaseProjektRegieDatenProvider)

        projektRegieAuftragDP.AktDatenEmpfänger.EingabeParameterSpeichern(projektRegieAuftragDP.PreviewNode)

        objUnterschriftErfassung.SaveAs(projektRegieAuftragDP.DefaultDateinameUnterschriftBild)

        objForm.ShowDialog()

        If Not projektRegieAuftragDP Is Nothing Then
          ' Felder beschreiben
          projektRegieAuftragDP.DateinameUnterschriftBild = objUnterschriftErfassung.GetBilddatei
          projektRegieAuftragDP.KundennameUnterschriftBild = objUnterschriftErfassung.GetNameUnterschrift

          objPreview.VorschauAktualisieren(projektRegieAuftragDP.PreviewNode)

          If objUnterschriftErfassung.AusdruckNachUnterschriftErfassung Then
            Dim strSaveOldDateiname As String = ""
            ' The viewer's file name is blanked during the reprint so VorgangAnDruckerSenden does
            ' not repoint the viewer to a newly rendered file, and restored afterwards; archiving
            ' is suspended for this reprint.
            If Not projektRegieAuftragDP.AktDatenEmpfänger.PreviewForm Is Nothing Then
              strSaveOldDateiname = projektRegieAuftragDP.AktDatenEmpfänger.PreviewForm.LLView.FileName
              projektRegieAuftragDP.AktDatenEmpfänger.PreviewForm.LLView.FileName = ""
            End If
            projektRegieAuftragDP.AktDatenEmpfänger.ArchivierungAussetzen = True
            projektRegieAuftragDP.AktDatenEmpfänger.DruckEingrenzungen = New clsDruckEingrenzungen(objUnterschriftErfassung.AusdruckNachUnterschriftErfassung_Kopien, 1, objUnterschriftErfassung.AusdruckNachUnterschriftErfassung_Kopien, 1, 99999, False, False)
            projektRegieAuftragDP.AktDatenEmpfänger.VorgangAnDruckerSenden(1, 1)
            If Not projektRegieAuftragDP.AktDatenEmpfänger.PreviewForm Is Nothing Then
              projektRegieAuftragDP.AktDatenEmpfänger.PreviewForm.LLView.FileName = strSaveOldDateiname
            End If
            projektRegieAuftragDP.AktDatenEmpfänger.ArchivierungAussetzen = False
          End If

          If projektRegieAuftragDP.PDFNachUnterschrifterfassungErzeugen Then
            projektRegieAuftragDP.AktDatenEmpfänger.ErstellePDF()
          End If
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Default check: repair both empty and missing template file names.
  ''' </summary>
  Public Shared Sub PrüfeVorlagendatei(FormNummer As Integer, DateinameOhnePfadVorlage As String, evrovanDatenpfad As String)
    PrüfeVorlagendatei(FormNummer, DateinameOhnePfadVorlage, evrovanDatenpfad, TypDateiPrüfungsarten.DateinameLeer Or TypDateiPrüfungsarten.DateiNichtVorhanden)
  End Sub
  Public Enum TypDateiPrüfungsarten
    DateinameLeer = 1
    DateiNichtVorhanden = 2
  End Enum

  ''' <summary>
  ''' Checks every Auftrag_Formular_Neu row of a form number and, when its Formatdatei is empty or
  ''' cannot be found under evrovanDatenpfad (per the chosen checks), replaces it with FormularPfad
  ''' plus the given file name in general form and writes the row back at once. AndAlso binds
  ''' tighter than OrElse, so each check combines its flag with its own condition.
  ''' </summary>
  Public Shared Sub PrüfeVorlagendatei(FormNummer As Integer, DateinameOhnePfadVorlage As String, evrovanDatenpfad As String, PrüfOptionen As TypDateiPrüfungsarten)
    Dim objProgVars As New clsProgVars
    Dim objvom As New tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
    Dim objaFNT As New quatero.Druckengine.tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
    Dim X As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow
    objaFNT.Connection = SqlConnect.GetSqlCon
    objaFNT.FillBy(objvom, FormNummer)
    If objvom.Rows.Count > 0 Then
      objProgVars.DatenPfad = evrovanDatenpfad
      For Each X In objvom.Rows
        If (PrüfOptionen And TypDateiPrüfungsarten.DateinameLeer) = TypDateiPrüfungsarten.DateinameLeer AndAlso X.Formatdatei.ToString() = "" _
          OrElse (PrüfOptionen And TypDateiPrüfungsarten.DateiNichtVorhanden) = TypDateiPrüfungsarten.DateiNichtVorhanden AndAlso Not UtilSystem.FileExist(objProgVars.GetDateinameAllgemein(X.Formatdatei.ToString())) Then
          X.Formatdatei = objProgVars.MakeDateinameAllgemein(objProgVars.FormularPfad & DateinameOhnePfadVorlage)
          objaFNT.Update(X)
        End If

      Next
    End If

  End Sub

  Public Sub New()
  End Sub

  Public Sub New(AusgabeModus As evrovanDruckAusgabeModus)
    intAusgabeModus = AusgabeModus
  End Sub

  ''' <summary>
  ''' Enables WindowsFormsHost interop before the preview window is created when hosted in WPF.
  ''' </summary>
  Public Sub New(AusgabeModus As evrovanDruckAusgabeModus, InWpfIntegrieren As Boolean)
    intAusgabeModus = AusgabeModus
    InWPFAnwendungIntegrieren = InWpfIntegrieren
  End Sub

  ''' <summary>
  ''' Current engine page, or 0 when the call throws.
  ''' </summary>
  Public Overrides Function CurrentPage() As Integer
    Try
      Return objLL.Core.LlPrintGetCurrentPage()
    Catch ex As Exception
      Return 0
    End Try
  End Function

  ''' <summary>
  ''' True when the engine reports room for at least one item per page.
  ''' </summary>
  Public Overrides Function FitsOnPage() As Boolean
    Return objLL.Core.LlPrintGetItemsPerPage() > 0
  End Function
End Class
